''' <summary>
''' Fills the text box with every entry of frmScaleAssistant.ListOfMessages when the form loads,
''' using that form's colours; OK closes it.
''' </summary>
Public Class frmLogWindow

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()

    End Sub

    Private Sub LogWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strMessage As String

        frmScaleAssistant.SetColorsToButton(btnOK)
        frmScaleAssistant.SetColorsToForm(Me)

        For Each strMessage In frmScaleAssistant.ListOfMessages
            ' Messages are joined with no separator, so any line breaks must already be inside
            ' each message.
            Me.txtThematografosLog.Text = Me.txtThematografosLog.Text & strMessage
        Next


    End Sub
End Class
