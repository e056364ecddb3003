''' <summary>
''' Uses frmScaleAssistant's letter size minus one and its colours, then places the message text box
''' at the top-left corner, sized to the whole form.
''' </summary>
Public Class frmPopUpWindow
    Private Sub frmPopUpWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Font = New Font(Font.FontFamily, frmScaleAssistant.FormLetterSize - 1, FontStyle.Regular)
        frmScaleAssistant.SetColorsToForm(Me)
        Me.txtPopUpMessage.Top = 0
        Me.txtPopUpMessage.Left = 0
        Me.txtPopUpMessage.Width = Me.Width
        Me.txtPopUpMessage.Height = Me.Height
    End Sub
End Class
