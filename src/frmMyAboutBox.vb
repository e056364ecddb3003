''' <summary>
''' Sets frmScaleAssistant.AboutWindowIsDone to True, then closes the about window.
''' </summary>
Public Class frmMyAboutBox

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        frmScaleAssistant.AboutWindowIsDone = True
        Me.Close()
    End Sub


End Class
