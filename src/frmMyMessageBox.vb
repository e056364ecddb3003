''' <summary>
''' Shows a two-button prompt that takes its styling and placement from frmScaleAssistant settings.
''' Its answer goes back through that form's MessageBoxIsDone and MessageBoxResult, which each
''' button sets before closing: OK gives Yes and Abort gives No. On load, the font is one size below
''' FormLetterSize and the colors come from frmScaleAssistant. IdPosition 0 centers the prompt in
''' the primary working area (height 1000, form 400: Top 300), 1 puts it at the bottom-right, and
''' other values keep the default position.
''' </summary>
Public Class frmMyMessageBox

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With frmScaleAssistant
            .MessageBoxIsDone = True
            .MessageBoxResult = MsgBoxResult.Yes
        End With
        Me.Close()
    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        With frmScaleAssistant
            .MessageBoxIsDone = True
            .MessageBoxResult = MsgBoxResult.No
        End With
        Me.Close()
    End Sub

    Private Sub MyMessageBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Font = New Font(Me.Font.FontFamily, frmScaleAssistant.FormLetterSize - 1, FontStyle.Regular)

        With frmScaleAssistant
            Call .SetColorsToForm(Me)
            Call .SetColorsToButton(btnAbort)
            Call .SetColorsToButton(btnOK)
            Call .SetColorsToTextBox(TextBox1)
            If .IdPosition = 0 Then
                Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
                Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
            ElseIf .IdPosition = 1 Then
                Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height)
                Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width)
            End If
        End With
    End Sub
End Class
