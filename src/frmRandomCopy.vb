''' <summary>
''' Collects a count for frmScaleAssistant: Button1 stores NumericUpDown1's value as an Integer in
''' RandomCopyNumber, and Button2 leaves it unchanged. Both set RandomCopyIsDone and close, so that
''' flag shows only that the dialog ended, not which button closed it. Load applies the shared
''' colours.
''' </summary>
Public Class frmRandomCopy
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmScaleAssistant.RandomCopyNumber = CInt(NumericUpDown1.Value)
        frmScaleAssistant.RandomCopyIsDone = True
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frmScaleAssistant.RandomCopyIsDone = True
        Me.Close()
    End Sub

    Private Sub frmRandomCopy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        frmScaleAssistant.SetColorsToForm(Me)
        frmScaleAssistant.SetColorsToButton(Button1)
        frmScaleAssistant.SetColorsToButton(Button2)
        frmScaleAssistant.SetColorsToLabel(Label1)
        frmScaleAssistant.SetColorsToLabel(Label2)
    End Sub
End Class
