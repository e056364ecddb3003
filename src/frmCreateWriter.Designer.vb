<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateWriter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateWriter))
        Me.grbNumbersToMultipleChoice = New System.Windows.Forms.GroupBox
        Me.rbtNothing = New System.Windows.Forms.RadioButton
        Me.rbtMultChoiceNumberplusDot = New System.Windows.Forms.RadioButton
        Me.rbtGrLetterPlusDot = New System.Windows.Forms.RadioButton
        Me.rbtLatinPlusDot = New System.Windows.Forms.RadioButton
        Me.rbtNumberPlusParenthesis = New System.Windows.Forms.RadioButton
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnChangeDirectory = New System.Windows.Forms.Button
        Me.txtWorkingDirectory = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblScaleShortName = New System.Windows.Forms.Label
        Me.grbNumbersToMultipleChoice.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbNumbersToMultipleChoice
        '
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtNothing)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtMultChoiceNumberplusDot)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtGrLetterPlusDot)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtLatinPlusDot)
        Me.grbNumbersToMultipleChoice.Controls.Add(Me.rbtNumberPlusParenthesis)
        Me.grbNumbersToMultipleChoice.Location = New System.Drawing.Point(12, 73)
        Me.grbNumbersToMultipleChoice.Name = "grbNumbersToMultipleChoice"
        Me.grbNumbersToMultipleChoice.Size = New System.Drawing.Size(595, 49)
        Me.grbNumbersToMultipleChoice.TabIndex = 45
        Me.grbNumbersToMultipleChoice.TabStop = False
        Me.grbNumbersToMultipleChoice.Text = "Αρίθμηση Πολλαπλών Επιλογών"
        '
        'rbtNothing
        '
        Me.rbtNothing.AutoSize = True
        Me.rbtNothing.Location = New System.Drawing.Point(21, 19)
        Me.rbtNothing.Name = "rbtNothing"
        Me.rbtNothing.Size = New System.Drawing.Size(54, 17)
        Me.rbtNothing.TabIndex = 5
        Me.rbtNothing.TabStop = True
        Me.rbtNothing.Text = "Καμία"
        Me.rbtNothing.UseVisualStyleBackColor = True
        '
        'rbtMultChoiceNumberplusDot
        '
        Me.rbtMultChoiceNumberplusDot.AutoSize = True
        Me.rbtMultChoiceNumberplusDot.Location = New System.Drawing.Point(491, 19)
        Me.rbtMultChoiceNumberplusDot.Name = "rbtMultChoiceNumberplusDot"
        Me.rbtMultChoiceNumberplusDot.Size = New System.Drawing.Size(83, 17)
        Me.rbtMultChoiceNumberplusDot.TabIndex = 4
        Me.rbtMultChoiceNumberplusDot.TabStop = True
        Me.rbtMultChoiceNumberplusDot.Text = "1., 2., 3. κλπ"
        Me.rbtMultChoiceNumberplusDot.UseVisualStyleBackColor = True
        '
        'rbtGrLetterPlusDot
        '
        Me.rbtGrLetterPlusDot.AutoSize = True
        Me.rbtGrLetterPlusDot.Location = New System.Drawing.Point(118, 19)
        Me.rbtGrLetterPlusDot.Name = "rbtGrLetterPlusDot"
        Me.rbtGrLetterPlusDot.Size = New System.Drawing.Size(84, 17)
        Me.rbtGrLetterPlusDot.TabIndex = 1
        Me.rbtGrLetterPlusDot.TabStop = True
        Me.rbtGrLetterPlusDot.Text = "Α., Β., Γ. κλπ"
        Me.rbtGrLetterPlusDot.UseVisualStyleBackColor = True
        '
        'rbtLatinPlusDot
        '
        Me.rbtLatinPlusDot.AutoSize = True
        Me.rbtLatinPlusDot.Location = New System.Drawing.Point(245, 19)
        Me.rbtLatinPlusDot.Name = "rbtLatinPlusDot"
        Me.rbtLatinPlusDot.Size = New System.Drawing.Size(77, 17)
        Me.rbtLatinPlusDot.TabIndex = 3
        Me.rbtLatinPlusDot.TabStop = True
        Me.rbtLatinPlusDot.Text = "i., ii., iii. κλπ"
        Me.rbtLatinPlusDot.UseVisualStyleBackColor = True
        '
        'rbtNumberPlusParenthesis
        '
        Me.rbtNumberPlusParenthesis.AutoSize = True
        Me.rbtNumberPlusParenthesis.Location = New System.Drawing.Point(365, 19)
        Me.rbtNumberPlusParenthesis.Name = "rbtNumberPlusParenthesis"
        Me.rbtNumberPlusParenthesis.Size = New System.Drawing.Size(83, 17)
        Me.rbtNumberPlusParenthesis.TabIndex = 2
        Me.rbtNumberPlusParenthesis.TabStop = True
        Me.rbtNumberPlusParenthesis.Text = "1), 2), 3) κλπ"
        Me.rbtNumberPlusParenthesis.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(325, 144)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(285, 23)
        Me.btnNext.TabIndex = 46
        Me.btnNext.Text = "Συνέχισε"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(15, 144)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(285, 23)
        Me.btnCancel.TabIndex = 47
        Me.btnCancel.Text = "Άκυρο"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnChangeDirectory
        '
        Me.btnChangeDirectory.Location = New System.Drawing.Point(506, 37)
        Me.btnChangeDirectory.Name = "btnChangeDirectory"
        Me.btnChangeDirectory.Size = New System.Drawing.Size(75, 23)
        Me.btnChangeDirectory.TabIndex = 50
        Me.btnChangeDirectory.Text = "Αλλαγή"
        Me.btnChangeDirectory.UseVisualStyleBackColor = True
        '
        'txtWorkingDirectory
        '
        Me.txtWorkingDirectory.Location = New System.Drawing.Point(130, 37)
        Me.txtWorkingDirectory.Name = "txtWorkingDirectory"
        Me.txtWorkingDirectory.Size = New System.Drawing.Size(357, 20)
        Me.txtWorkingDirectory.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Κατάλογος εξαγωγής"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Επιλεγμένη ενότητα"
        '
        'lblScaleShortName
        '
        Me.lblScaleShortName.AutoSize = True
        Me.lblScaleShortName.Location = New System.Drawing.Point(127, 12)
        Me.lblScaleShortName.Name = "lblScaleShortName"
        Me.lblScaleShortName.Size = New System.Drawing.Size(39, 13)
        Me.lblScaleShortName.TabIndex = 52
        Me.lblScaleShortName.Text = "Label2"
        '
        'frmCreateWriter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 179)
        Me.Controls.Add(Me.lblScaleShortName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnChangeDirectory)
        Me.Controls.Add(Me.txtWorkingDirectory)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.grbNumbersToMultipleChoice)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCreateWriter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Μεταφορά σε έγγραφο Writer"
        Me.grbNumbersToMultipleChoice.ResumeLayout(False)
        Me.grbNumbersToMultipleChoice.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grbNumbersToMultipleChoice As System.Windows.Forms.GroupBox
    Friend WithEvents rbtNothing As System.Windows.Forms.RadioButton
    Friend WithEvents rbtMultChoiceNumberplusDot As System.Windows.Forms.RadioButton
    Friend WithEvents rbtGrLetterPlusDot As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLatinPlusDot As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNumberPlusParenthesis As System.Windows.Forms.RadioButton
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnChangeDirectory As System.Windows.Forms.Button
    Friend WithEvents txtWorkingDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblScaleShortName As System.Windows.Forms.Label
End Class
