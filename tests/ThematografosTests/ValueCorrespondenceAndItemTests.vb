Imports System.Linq

''' <summary>Value correspondences and items: create, modify, relations, delete.</summary>
Public Class ValueCorrespondenceAndItemTests

    ''' <summary>Focuses and selects a row as a click on it does.</summary>
    Private Shared Sub Pick(ByVal List As ListView, ByVal Row As Integer)
        ' Unlike Ui.ClickRow, no MouseClick is raised; the focus and selection are only set for
        ' the menu item or button used next.
        List.Items(Row).Focused = True
        List.Items(Row).Selected = True
    End Sub

    ''' <summary>
    ''' Collects the message of every open pop-up, earlier ones included, so tests check with
    ''' Contains rather than expecting a single text.
    ''' </summary>
    Private Shared Function PopUpTexts() As List(Of String)
        Return Application.OpenForms.OfType(Of frmPopUpWindow).Select(Function(PopUp) PopUp.txtPopUpMessage.Text).ToList()
    End Function

    ''' <summary>
    ''' Returns the first-column text of each row in display order; the tests compare it with CStr
    ''' of InnerCodes.
    ''' </summary>
    Private Shared Function Codes(ByVal List As ListView) As List(Of String)
        Return List.Items.Cast(Of ListViewItem).Select(Function(Row) Row.SubItems(0).Text).ToList()
    End Function

    <Fact>
    Public Sub SetFromTheCreateMenuNeedsItsOptionsThenIsSavedAndListed()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   MainForm.mnuCreateValueCorrespondence.PerformClick()
                   MainForm.txtValCorrShortName.Text = "Κενή"
                   ' Only the short name is filled, so the submit is refused with the
                   ' fill-the-blanks pop-up and no set is stored.
                   MainForm.btnSubmitNewValueCorrespondence.PerformClick()
                   Assert.Empty(MainForm.ActiveValueCorrespondences)
                   Assert.Contains(StringsRepository.txtPleaseFillTheBlankFields, PopUpTexts())

                   ' Two option and value pairs are enough for the same submit to succeed; each
                   ' colon puts two statements on one line.
                   MainForm.txtOption1.Text = "Ναι" : MainForm.txtCorrVal1.Text = "1"
                   MainForm.txtOption2.Text = "Όχι" : MainForm.txtCorrVal2.Text = "0"
                   MainForm.btnSubmitNewValueCorrespondence.PerformClick()
                   Assert.Equal("Κενή", MainForm.ActiveValueCorrespondences.Single().Name)
                   ' UserPrompt keeps the options in the order of their fields.
                   Assert.Equal({"Ναι", "Όχι"}, MainForm.ActiveValueCorrespondences(0).UserPrompt)
                   Assert.Single(MainForm.lstValueCorrespondence.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetFromTheToolStripIsSavedAndListed()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   ' The tool-strip button opens the same form as the Create menu.
                   MainForm.imgNewValueCorrespondence.PerformClick()
                   MainForm.txtValCorrShortName.Text = "Εργαλεία"
                   MainForm.txtOption1.Text = "Ναι" : MainForm.txtCorrVal1.Text = "1"
                   MainForm.txtOption2.Text = "Όχι" : MainForm.txtCorrVal2.Text = "0"
                   MainForm.btnSubmitNewValueCorrespondence.PerformClick()
                   Assert.Equal("Εργαλεία", MainForm.ActiveValueCorrespondences.Single().Name)
                   Assert.Single(MainForm.lstValueCorrespondence.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetModifiedFromItsContextMenuKeepsItsCodeAndTakesTheNewOption()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   ' Taken before modifying, to show that the modified set keeps this code rather
                   ' than getting a new one.
                   Dim InnerCode = MainForm.ActiveValueCorrespondences(0).InnerCode
                   Pick(MainForm.lstValueCorrespondence, 0)
                   MainForm.ModifyValueCorrespondenceToolStripMenuItem.PerformClick()
                   ' The modify form opens filled with the picked set's current options.
                   Assert.Equal("Ναι", MainForm.txtOption1.Text)
                   MainForm.txtOption2.Text = "Ποτέ"
                   MainForm.btnSubmitNewValueCorrespondence.PerformClick()
                   Dim Modified = MainForm.ActiveValueCorrespondences.Single()
                   ' Same code, still a single set, and the new second option: the set was changed
                   ' in place.
                   Assert.Equal(InnerCode, Modified.InnerCode)
                   Assert.Equal({"Ναι", "Ποτέ"}, Modified.UserPrompt)
               End Sub)
    End Sub

    <Fact>
    Public Sub RelationsPanelListsTheSetsAndItsModifyButtonOpensTheFocusedOne()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Β", "Πάντα", "Ποτέ")
                   MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   ' Row 1 of the main list, set Β, is picked before the relations panel opens.
                   Pick(MainForm.lstValueCorrespondence, 1)
                   MainForm.ValueCorrespondenceRelationsToolStripMenuItem.PerformClick()
                   ' The panel lists the same sets, in the same order, as the main list.
                   Assert.Equal(Codes(MainForm.lstValueCorrespondence), Codes(MainForm.lstModifyVCValCorr))
                   ' Focus moves to Β in the panel itself, and the modify button opens that row.
                   Pick(MainForm.lstModifyVCValCorr, 1)
                   MainForm.btnModifyVCModify.PerformClick()
                   Assert.Equal("Β", MainForm.txtValCorrShortName.Text)
                   ' The submit button's caption switches to the modify text, so the form is
                   ' editing, not creating.
                   Assert.Equal(StringsRepository.txtModifyValueCorrespondence, MainForm.btnSubmitNewValueCorrespondence.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModifyPanelListsTheQuestionsOfTheSelectedSetAndOpensItOnDoubleClick()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Β", "Πάντα", "Ποτέ")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   ' Ε1 and Ε3 use set Α and Ε2 uses Β, so picking Α should list only items 0 and
                   ' 2.
                   Make.Item(MainForm, "Ε2", "Δεύτερη", 1)
                   Make.Item(MainForm, "Ε3", "Τρίτη", 0)
                   MainForm.mnuModifyValueCorrespondence.PerformClick()
                   Pick(MainForm.lstModifyVCValCorr, 0)
                   Dim UsersOfA = {MainForm.ActiveItems(0).InnerCode, MainForm.ActiveItems(2).InnerCode}.Select(Function(Code) CStr(Code))
                   ' The item codes are turned into strings, in item order, to match the panel's
                   ' first column.
                   Assert.Equal(UsersOfA, Codes(MainForm.lstModifyVCItems))
                   ' Ui.Raise calls the protected OnDoubleClick by reflection, so the handler the
                   ' form joins to DoubleClick runs on the picked row.
                   Ui.Raise(MainForm.lstModifyVCValCorr, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("Α", MainForm.txtValCorrShortName.Text)
                   Assert.Equal(StringsRepository.txtModifyValueCorrespondence, MainForm.btnSubmitNewValueCorrespondence.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteInTheModifyPanelRemovesTheSetFromBothListsAndFreesItsQuestions()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Β", "Πάντα", "Ποτέ")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   Make.Item(MainForm, "Ε2", "Δεύτερη", 1)
                   Dim CodeOfB = MainForm.ActiveValueCorrespondences(1).InnerCode
                   ' Cleared first, so the False below can only come from the deletion marking a
                   ' change.
                   MainForm.CanCloseApplication = True
                   MainForm.mnuModifyValueCorrespondence.PerformClick()
                   ' Row 0 is set Α, which only item 0 uses.
                   Pick(MainForm.lstModifyVCValCorr, 0)
                   ' Armed before the click, since the confirmation window is shown and waited on
                   ' during the delete.
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   MainForm.btnModifyVCDelete.PerformClick()
                   ' Only Β remains, in the panel and in the main list alike.
                   Assert.Equal({CStr(CodeOfB)}, Codes(MainForm.lstModifyVCValCorr))
                   Assert.Equal({CStr(CodeOfB)}, Codes(MainForm.lstValueCorrespondence))
                   Assert.Empty(MainForm.lstModifyVCItems.Items)
                   ' The item that used Α falls back to the null set code, while the one on Β
                   ' keeps its set.
                   Assert.Equal(MainForm.NullValueCorrespondenceInnerCode, MainForm.ActiveItems(0).ValueCorrespondence)
                   Assert.Equal(CodeOfB, MainForm.ActiveItems(1).ValueCorrespondence)
                   ' The deletion is a change, and Undo brings the set back.
                   Assert.False(MainForm.CanCloseApplication)
                   ' The window title ends with the has-changed text.
                   Assert.EndsWith(StringsRepository.txtHasChanged, MainForm.Text)
                   ' Undo brings Α back, so both sets are present again.
                   MainForm.imgUndo.PerformClick()
                   Assert.Equal(2, MainForm.ActiveValueCorrespondences.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemsNeedAPromptAndAreMultipleChoiceWithTheirSetOrFreeAnswerWithAHint()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   MainForm.mnuCreateItem.PerformClick()
                   ' A short name without a prompt is refused in the same way as an empty set.
                   MainForm.txtNewItemShortName.Text = "Χωρίς εκφώνηση"
                   MainForm.btnSubmitNewItem.PerformClick()
                   Assert.Empty(MainForm.ActiveItems)
                   Assert.Contains(StringsRepository.txtPleaseFillTheBlankFields, PopUpTexts())

                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   Make.Item(MainForm, "Ε2", "Δεύτερη", -1, "Υπόδειξη")
                   ' Passing 0 links the item to the first set's code; -1 leaves it on the null
                   ' code and keeps the hint as Solution.
                   Assert.Equal(MainForm.ActiveValueCorrespondences(0).InnerCode, MainForm.ActiveItems(0).ValueCorrespondence)
                   Assert.Equal(MainForm.NullValueCorrespondenceInnerCode, MainForm.ActiveItems(1).ValueCorrespondence)
                   Assert.Equal("Υπόδειξη", MainForm.ActiveItems(1).Solution)
                   Assert.Equal(2, MainForm.lstItems.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemIsSummarisedModifiedAndDeletedFromTheManageTab()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   Dim InnerCode = MainForm.ActiveItems(0).InnerCode
                   Pick(MainForm.lstItems, 0)
                   ' The summary pop-up names the item's type, here multiple choice because the
                   ' item has a set.
                   MainForm.ΠερίληψηToolStripMenuItem.PerformClick()
                   Assert.Contains(PopUpTexts(), Function(Text) Text.Contains(StringsRepository.txtTypeMultipleChoice))

                   ' Modify loads the item picked above, so its prompt appears in the prompt box.
                   MainForm.ModifyToolStripMenuItem.PerformClick()
                   Assert.Equal("Πρώτη", MainForm.txtItemPrompt.Text)
                   MainForm.txtItemPrompt.Text = "Πρώτη αλλαγμένη"
                   MainForm.btnSubmitNewItem.PerformClick()
                   Assert.Equal("Πρώτη αλλαγμένη", MainForm.ActiveItems.Single().Prompt)
                   ' Modifying keeps the item's code and leaves a single item.
                   Assert.Equal(InnerCode, MainForm.ActiveItems(0).InnerCode)

                   MainForm.tbMainControl.SelectedTab = MainForm.tbManage
                   Pick(MainForm.lstItems, 0)
                   ' Armed before the delete, whose confirmation is waited on inside the click.
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   MainForm.DeleteToolStripMenuItem.PerformClick()
                   ' The item is gone from both the data and the list.
                   Assert.Empty(MainForm.ActiveItems)
                   Assert.Empty(MainForm.lstItems.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub MultipleChoiceItemModifiedWhileFreeAnswerIsRememberedKeepsItsSet()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   ' With remember checked, the free-answer item made next becomes the remembered
                   ' default, as the next assert shows.
                   MainForm.chkRememberChoices.Checked = True
                   Make.Item(MainForm, "Ε2", "Δεύτερη", -1, "Υπόδειξη")
                   Assert.True(MainForm.TheFreeChoiceIsTheDefault)
                   Pick(MainForm.lstItems, 0)
                   MainForm.ModifyToolStripMenuItem.PerformClick()
                   MainForm.txtItemPrompt.Text = "Πρώτη αλλαγμένη"
                   MainForm.btnSubmitNewItem.PerformClick()
                   Assert.Equal("Πρώτη αλλαγμένη", MainForm.ActiveItems(0).Prompt)
                   ' The default does not override the item's own set: the item still points at Α.
                   Assert.Equal(MainForm.ActiveValueCorrespondences(0).InnerCode, MainForm.ActiveItems(0).ValueCorrespondence)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheRememberedSetIsCheckedInTheNextItemForm()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.ValueCorrespondence(MainForm, "Β", "Λίγο", "Πολύ")
                   ' The remembered set is set directly to Β's code instead of through a form.
                   MainForm.ValueCorrespondenceToRemember = MainForm.ActiveValueCorrespondences(1).InnerCode
                   MainForm.btnCreateItem.PerformClick()
                   ' A new item form checks the remembered set's row, here row 1.
                   Assert.True(MainForm.lstAvailableValCorr.Items(1).Checked)
                   ' Remember is turned on before submitting, so Β, picked below, stays
                   ' remembered.
                   MainForm.chkRememberChoices.Checked = True
                   MainForm.txtItemPrompt.Text = "Πρώτη"
                   Pick(MainForm.lstAvailableValCorr, 1)
                   MainForm.btnSubmitNewItem.PerformClick()
                   Assert.Equal(MainForm.ActiveValueCorrespondences(1).InnerCode, MainForm.ValueCorrespondenceToRemember)
                   MainForm.btnCreateItem.PerformClick()
                   ' The next form again opens with Β checked.
                   Assert.True(MainForm.lstAvailableValCorr.Items(1).Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemRenamedOnDoubleClickKeepsItsNewName()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.ValueCorrespondence(MainForm, "Α", "Ναι", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   Pick(MainForm.lstItems, 0)
                   ' The double click opens the picked item in the item form, where only the short
                   ' name is changed.
                   Ui.Raise(MainForm.lstItems, "OnDoubleClick", EventArgs.Empty)
                   MainForm.txtNewItemShortName.Text = "Νέο όνομα"
                   MainForm.btnSubmitNewItem.PerformClick()
                   ' The name changed while there is still a single item, so the double click
                   ' edited the item rather than adding one.
                   Assert.Equal("Νέο όνομα", MainForm.ActiveItems.Single().Name)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewQuestionFromTheContextMenuAfterAnAbandonedModifyMakesANewItem()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   Make.Item(MainForm, "Ε1", "Πρώτη", -1, "Υπόδειξη")
                   Pick(MainForm.lstItems, 0)
                   MainForm.ModifyToolStripMenuItem.PerformClick()
                   MainForm.btnAbortNewItem.PerformClick()
                   MainForm.NewItemToolStripMenuItem.PerformClick()
                   MainForm.txtNewItemShortName.Text = "Ε2"
                   MainForm.txtItemPrompt.Text = "Δεύτερη"
                   MainForm.btnSubmitNewItem.PerformClick()
                   ' Both prompts are present, so the abandoned modify did not turn the new
                   ' submission into an edit of Ε1.
                   Assert.Equal({"Πρώτη", "Δεύτερη"}, MainForm.ActiveItems.Select(Function(Item) Item.Prompt))
               End Sub)
    End Sub

End Class
