<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPopUpWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtPopUpMessage = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtPopUpMessage
        '
        Me.txtPopUpMessage.BackColor = System.Drawing.SystemColors.Info
        Me.txtPopUpMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPopUpMessage.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtPopUpMessage.HideSelection = False
        Me.txtPopUpMessage.Location = New System.Drawing.Point(3, 3)
        Me.txtPopUpMessage.Multiline = True
        Me.txtPopUpMessage.Name = "txtPopUpMessage"
        Me.txtPopUpMessage.ReadOnly = True
        Me.txtPopUpMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPopUpMessage.Size = New System.Drawing.Size(345, 146)
        Me.txtPopUpMessage.TabIndex = 0
        Me.txtPopUpMessage.TabStop = False
        '
        'frmPopUpWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(351, 153)
        Me.Controls.Add(Me.txtPopUpMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPopUpWindow"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "PopUpWindow"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPopUpMessage As System.Windows.Forms.TextBox
End Class
