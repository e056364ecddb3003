''' <summary>
''' Builds what a test needs the way a user does: through the main window's own panels and
''' their Submit buttons.
''' </summary>
Public Module Make

    ''' <summary>A value correspondence of the given options, each worth its position (1, 2, …).</summary>
    Public Sub ValueCorrespondence(ByVal MainForm As frmScaleAssistant, ByVal Name As String, ParamArray Options() As String)
        With MainForm
            .btnCreateValueCorrespondence.PerformClick()
            .txtValCorrShortName.Text = Name
            .NumericUpDown1.Value = Options.Length
            Dim Prompts() As RichTextBox = {.txtOption1, .txtOption2, .txtOption3, .txtOption4, .txtOption5, .txtOption6, .txtOption7, .txtOption8, .txtOption9, .txtOption10}
            Dim Values() As TextBox = {.txtCorrVal1, .txtCorrVal2, .txtCorrVal3, .txtCorrVal4, .txtCorrVal5, .txtCorrVal6, .txtCorrVal7, .txtCorrVal8, .txtCorrVal9, .txtCorrVal10}
            For i = 0 To Options.Length - 1
                Prompts(i).Text = Options(i)
                Values(i).Text = CStr(i + 1)
            Next
            .btnSubmitNewValueCorrespondence.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' An item; with a value correspondence position it is multiple choice with that set, without
    ''' one it is free answer with the given hint.
    ''' </summary>
    Public Sub Item(ByVal MainForm As frmScaleAssistant, ByVal Name As String, ByVal Prompt As String, Optional ByVal ValueCorrespondencePosition As Integer = -1, Optional ByVal Hint As String = "")
        With MainForm
            .btnCreateItem.PerformClick()
            .txtNewItemShortName.Text = Name
            .txtItemPrompt.Text = Prompt
            If ValueCorrespondencePosition < 0 Then
                .rbtFreeAnswer.Checked = True
                .txtSolutionOfTheExercise.Text = Hint
            Else
                .rbtMultipleChoice.Checked = True
                Dim Row = .lstAvailableValCorr.Items(ValueCorrespondencePosition)
                Row.Focused = True
                Row.Selected = True
            End If
            .btnSubmitNewItem.PerformClick()
        End With
    End Sub

    ''' <summary>A scale of the given items (positions in ActiveItems), in that order.</summary>
    Public Sub Scale(ByVal MainForm As frmScaleAssistant, ByVal Name As String, ParamArray ItemPositions() As Integer)
        With MainForm
            .btnCreateScale.PerformClick()
            .txtScaleOrQuestionnaireLongName.Text = Name
            .txtScaleOrQuestionnaireDescription.Text = "Περιγραφή " & Name
            For Each Position In ItemPositions
                Dim InnerCode = CStr(.ActiveItems(Position).InnerCode)
                For Each Row As ListViewItem In .lstAvailableItemsOrScales.Items
                    Row.Selected = (Row.SubItems(0).Text = InnerCode)
                Next
                .btnGoToSelected.PerformClick()
            Next
            .btnNewScaleOrQuestionnaireSubmit.PerformClick()
        End With
    End Sub

    ''' <summary>One set of three options, two items that use it, one open item, and a scale of the three.</summary>
    Public Function SmallScale() As frmScaleAssistant
        Dim MainForm = Ui.NewMainForm()
        ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Ίσως", "Όχι")
        Item(MainForm, "Ε1", "Πρώτη ερώτηση", 0)
        Item(MainForm, "Ε2", "Δεύτερη ερώτηση", 0)
        Item(MainForm, "Ε3", "Τρίτη ερώτηση", -1, "Υπόδειξη")
        Scale(MainForm, "Τεστ", 0, 1, 2)
        Return MainForm
    End Function

End Module
