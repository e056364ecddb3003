''' <summary>Scales: create, modify, delete, the item grid, and scoring answers.</summary>
Public Class ScaleTests

    ''' <summary>Types one question per row (prompt, then option / points pairs) into the grid and submits it.</summary>
    Private Shared Sub SubmitGrid(ByVal MainForm As frmScaleAssistant, ByVal Name As String, ParamArray Rows As String()())
        ' Each row array is passed as the whole ParamArray of Rows.Add, so its strings fill the
        ' columns from the first: the prompt in column 0, then option and points alternating,
        ' which puts a row's second option in column 3.
        MainForm.txtNameOfMultipleItemsScales.Text = Name
        For Each Row In Rows
            MainForm.dgrMultipleitems.Rows.Add(Row)
        Next
        ' Only the typed rows become questions (two rows give two items below); the grid's
        ' trailing new row stays blank.
        MainForm.btnSubmitMultipleItems.PerformClick()
    End Sub

    ''' <summary>
    ''' Maps positions in ActiveItems to their InnerCodes, in the order given, to build an expected
    ''' ItemOrderOfAppearance: Codes(MainForm, 2, 0) is the third item's code followed by the
    ''' first's.
    ''' </summary>
    Private Shared Function Codes(ByVal MainForm As frmScaleAssistant, ParamArray ItemPositions() As Integer) As List(Of Integer)
        ' Assigning to the function's own name sets its return value, which the function hands
        ' back without a Return statement.
        Codes = New List(Of Integer)
        For Each Position In ItemPositions
            Codes.Add(MainForm.ActiveItems(Position).InnerCode)
        Next
    End Function

    ' Lists: two of three items moved over, their order swapped with Up, submitted.
    <Fact>
    Public Sub AScaleMadeWithTheListsKeepsTheOrderSetWithUp()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   ' The set is made first because each item below passes 0, which ties the item
                   ' to the first set in ActiveValueCorrespondences.
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   Make.Item(MainForm, "Ε2", "Δεύτερη", 0)
                   Make.Item(MainForm, "Ε3", "Τρίτη", 0)
                   With MainForm
                       .btnCreateScale.PerformClick()
                       .txtScaleOrQuestionnaireLongName.Text = "Λίστες"
                       .lstAvailableItemsOrScales.Items(0).Selected = True
                       .lstAvailableItemsOrScales.Items(2).Selected = True
                       .btnGoToSelected.PerformClick()
                       ' The selected list now holds Ε1, Ε3; Up on row 1 swaps them to Ε3, Ε1,
                       ' hence the codes of items 2 then 0.
                       .lstSelectedItemsOrScales.Items(1).Selected = True
                       .btnUp.PerformClick()
                       .btnNewScaleOrQuestionnaireSubmit.PerformClick()
                       Assert.Equal(1, .lstScales.Items.Count)
                       Assert.Equal("Λίστες", .ActiveScales(0).Name)
                       Assert.Equal(Codes(MainForm, 2, 0), .ActiveScales(0).ItemOrderOfAppearance)
                   End With
               End Sub)
    End Sub

    ' Down moves a block of two selected rows down as one, keeping both selected.
    <Fact>
    Public Sub DownMovesTwoSelectedRowsTogether()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   For Each Name In {"Ε1", "Ε2", "Ε3", "Ε4"}
                       ' Passing -1 with a hint makes free-answer items, so no set is needed.
                       Make.Item(MainForm, Name, "Ερώτηση " & Name, -1, "Υπόδειξη")
                   Next
                   With MainForm
                       .btnCreateScale.PerformClick()
                       .txtScaleOrQuestionnaireLongName.Text = "Κάτω"
                       ' Every available row is selected, so one press moves all four over in the
                       ' order Ε1 to Ε4.
                       For Each Row As ListViewItem In .lstAvailableItemsOrScales.Items
                           Row.Selected = True
                       Next
                       .btnGoToSelected.PerformClick()
                       .lstSelectedItemsOrScales.Items(1).Selected = True
                       .lstSelectedItemsOrScales.Items(2).Selected = True
                       ' Rows 1 and 2 (Ε2, Ε3) move down past Ε4 as a block. That gives Ε1, Ε4,
                       ' Ε2, Ε3 with the selection on rows 2 and 3, and it is also the submitted
                       ' order 0, 3, 1, 2.
                       .btnDown.PerformClick()
                       Assert.Equal({False, False, True, True}, .lstSelectedItemsOrScales.Items.Cast(Of ListViewItem).Select(Function(Row) Row.Selected))
                       .btnNewScaleOrQuestionnaireSubmit.PerformClick()
                       Assert.Equal(Codes(MainForm, 0, 3, 1, 2), .ActiveScales(0).ItemOrderOfAppearance)
                   End With
               End Sub)
    End Sub

    ' The grid from the Create-tab button makes the items, their options and the scale.
    <Fact>
    Public Sub TheGridFromTheCreateTabMakesAScaleWithNewItems()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   MainForm.btnInsertFromSheet.PerformClick()
                   SubmitGrid(MainForm, "Πλέγμα", {"Πρώτη", "Ναι", "1", "Όχι", "0"}, {"Δεύτερη", "Ναι", "1", "Όχι", "0"})
                   Assert.Equal(2, MainForm.ActiveItems.Count)
                   ' Both questions use identical option and points pairs, and only one set
                   ' results, so matching pairs share a set instead of making one set per
                   ' question.
                   Assert.Equal(1, MainForm.ActiveValueCorrespondences.Count)
                   Assert.Equal("Πλέγμα", MainForm.ActiveScales.Single().Name)
                   Assert.Equal(Codes(MainForm, 0, 1), MainForm.ActiveScales(0).ItemOrderOfAppearance)
                   Assert.Equal(1, MainForm.lstScales.Items.Count)
               End Sub)
    End Sub

    ' Context menu "modify in the grid": the grid shows the scale, an edited prompt replaces its item.
    <Fact>
    Public Sub ModifyingAScaleInTheGridReplacesTheEditedItem()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   ' Ui.ClickScale finds the row whose first cell holds the scale's InnerCode and
                   ' left-clicks it, so the menu item below acts on that scale.
                   Ui.ClickScale(MainForm, 0)
                   MainForm.ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem.PerformClick()
                   Assert.Equal("Τεστ", MainForm.txtNameOfMultipleItemsScales.Text)
                   ' Row 1 is the second question and column 3 is its second option, so the grid
                   ' was filled from the stored scale.
                   Assert.Equal("Ίσως", CStr(MainForm.dgrMultipleitems.Item(3, 1).Value))
                   MainForm.dgrMultipleitems.Item(0, 1).Value = "Άλλη ερώτηση"
                   MainForm.btnSubmitMultipleItems.PerformClick()
                   Dim Order = MainForm.ActiveScales.Single().ItemOrderOfAppearance
                   Assert.Equal(MainForm.ActiveItems(0).InnerCode, Order(0))
                   ' The second entry is looked up by code, since the edited question is not
                   ' assumed to sit at position 1 of ActiveItems.
                   Assert.Equal("Άλλη ερώτηση", MainForm.ActiveItems(MainForm.FindItemPositionInActiveListFromInnerCode(Order(1))).Prompt)
               End Sub)
    End Sub

    ' Context menu "delete", confirmed: the scale goes, its items stay and no longer name it;
    ' Undo brings it back and Redo deletes it again.
    <Fact>
    Public Sub DeletingAScaleKeepsItsItemsAndIsUndoneAndRedone()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   Ui.ClickScale(MainForm, 0)
                   ' Armed before the click because the confirmation window is waited on inside
                   ' it; Answer's timer ticks during that wait and presses OK.
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   MainForm.DeleteToolStripMenuItem1.PerformClick()
                   Assert.Empty(MainForm.ActiveScales)
                   Assert.Equal(0, MainForm.lstScales.Items.Count)
                   Assert.Equal(3, MainForm.ActiveItems.Count)
                   ' No cell of any item row still shows the deleted scale's name, although all
                   ' three items survive.
                   For Each Row As ListViewItem In MainForm.lstItems.Items
                       Assert.DoesNotContain(Row.SubItems.Cast(Of ListViewItem.ListViewSubItem), Function(Cell) Cell.Text.Contains("Τεστ"))
                   Next
                   ' Undo restores the scale, and Redo then repeats the deletion.
                   MainForm.imgUndo.PerformClick()
                   Assert.Single(MainForm.ActiveScales)
                   MainForm.imgRedo.PerformClick()
                   Assert.Empty(MainForm.ActiveScales)
               End Sub)
    End Sub

    ' Scoring the clicked scale (Calc): an unknown answer is highlighted and stops the run; corrected, the totals appear.
    <Fact>
    Public Sub ScoringGivesEachRespondentsTotalAndHighlightsABadCell()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   ' Three options are given; the answers below use the letters a, b and c, and z
                   ' is the one treated as unknown.
                   Make.ValueCorrespondence(MainForm, "Συμφωνία", "Ναι", "Ίσως", "Όχι")
                   Make.Item(MainForm, "Ε1", "Πρώτη", 0)
                   Make.Item(MainForm, "Ε2", "Δεύτερη", 0)
                   Make.Scale(MainForm, "Βαθμοί", 0, 1)
                   Ui.ClickScale(MainForm, 0)
                   ' Turns the grid into an answer sheet for the clicked scale, filled below with
                   ' one row per question and the respondents from column 2 onward.
                   MainForm.btnSubmitToCalc.PerformClick()
                   Dim Grid = MainForm.dgrMultipleitems
                   ' Answers(question, respondent): respondent 1 leaves the second question blank,
                   ' and respondent 2's z on that question is the bad cell.
                   Dim Answers(,) As String = {{"a", "c", "b"}, {"b", "", "z"}}
                   For Question = 0 To 1
                       For Respondent = 0 To 2
                           ' Question q goes to row q and respondent r to column r + 2, so the z
                           ' lands in cell (4, 1).
                           Grid.Item(Respondent + 2, Question).Value = Answers(Question, Respondent)
                       Next
                   Next
                   MainForm.btnSubmitMultipleItems.PerformClick()
                   Assert.Equal(System.Drawing.Color.YellowGreen, Grid.Item(4, 1).Style.BackColor)
                   ' The run stopped at the bad cell, so the totals row, row 3, is still blank.
                   Assert.Equal("", CStr(Grid.Item(2, 3).FormattedValue))
                   Grid.Item(4, 1).Value = "c"
                   MainForm.btnSubmitMultipleItems.PerformClick()
                   ' Taking a blank answer as adding nothing, these totals fix a, b and c at 1, 2
                   ' and 3: 1 + 2, 3 + 0 and 2 + 3.
                   Assert.Equal({"3", "3", "5"}, {CStr(Grid.Item(2, 3).Value), CStr(Grid.Item(3, 3).Value), CStr(Grid.Item(4, 3).Value)})
               End Sub)
    End Sub

    ' A points cell of a lone minus is flagged like any other non-number; a filled row is not empty, the new row is.
    <Fact>
    Public Sub TheGridFlagsALoneMinusAndTellsAFilledRowFromTheNewOne()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   MainForm.btnInsertFromSheet.PerformClick()
                   ' The first points cell, in column 2, holds a lone minus sign, so the submit is
                   ' refused and no scale is made.
                   SubmitGrid(MainForm, "Πλέγμα", {"Πρώτη", "Ναι", "-", "Όχι", "0"})
                   Assert.Empty(MainForm.ActiveScales)
                   Assert.Equal(System.Drawing.Color.YellowGreen, MainForm.dgrMultipleitems.Item(2, 0).Style.BackColor)
                   Assert.False(MainForm.RowIsEmpty(0))
                   ' Row 1 is the grid's trailing new row, which counts as empty.
                   Assert.True(MainForm.RowIsEmpty(1))
               End Sub)
    End Sub

    ' The Create menu's "simple entry" starts the grid as the Create-tab button does.
    <Fact>
    Public Sub TheGridFromTheCreateMenuMakesAScale()
        Ui.Run(Sub()
                   Dim MainForm = Ui.NewMainForm()
                   MainForm.mnuCreateScale2.PerformClick()
                   SubmitGrid(MainForm, "Από μενού", {"Μόνη", "Ναι", "1", "Όχι", "0"})
                   Assert.Equal("Από μενού", MainForm.ActiveScales.Single().Name)
                   Assert.Equal(Codes(MainForm, 0), MainForm.ActiveScales(0).ItemOrderOfAppearance)
               End Sub)
    End Sub

    ' After a modification with the lists, a new scale from the Create menu is added beside it.
    <Fact>
    Public Sub ANewScaleAfterAModificationWithTheListsIsAdded()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   Ui.ClickScale(MainForm, 0)
                   ' Opens the clicked scale in the two lists; the rename and submit below modify
                   ' it in place.
                   MainForm.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem.PerformClick()
                   MainForm.txtScaleOrQuestionnaireLongName.Text = "Αλλαγμένο"
                   MainForm.btnNewScaleOrQuestionnaireSubmit.PerformClick()
                   ' A fresh scale starts with all three items available, and only the first one
                   ' is moved over.
                   MainForm.mnuCreateScale.PerformClick()
                   MainForm.txtScaleOrQuestionnaireLongName.Text = "Νέο"
                   MainForm.lstAvailableItemsOrScales.Items(0).Selected = True
                   MainForm.btnGoToSelected.PerformClick()
                   MainForm.btnNewScaleOrQuestionnaireSubmit.PerformClick()
                   ' There are two scales in this order: the modified one kept its place, still
                   ' with items 0, 1, 2, and the new one was appended after it.
                   Assert.Equal({"Αλλαγμένο", "Νέο"}, MainForm.ActiveScales.Select(Function(Scale) Scale.Name))
                   Assert.Equal(Codes(MainForm, 0, 1, 2), MainForm.ActiveScales(0).ItemOrderOfAppearance)
               End Sub)
    End Sub

    ' "Modify with lists" opens the scale that was clicked, not the one last opened in the grid.
    <Fact>
    Public Sub ModifyWithListsOpensTheClickedScale()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   MainForm.tbMainControl.SelectedTab = MainForm.tbCreate
                   ' The second scale uses two of the three items, in the order 1, 0.
                   Make.Scale(MainForm, "Δεύτερο", 1, 0)
                   Ui.ClickScale(MainForm, 1)
                   MainForm.ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem.PerformClick()
                   Assert.Equal("Δεύτερο", MainForm.txtScaleOrQuestionnaireLongName.Text)
                   ' Its two items fill the selected list and the third stays available, so the
                   ' lists show the scale clicked at position 1.
                   Assert.Equal(2, MainForm.lstSelectedItemsOrScales.Items.Count)
                   Assert.Equal(1, MainForm.lstAvailableItemsOrScales.Items.Count)
               End Sub)
    End Sub

    ' The same scale submitted twice says it exists, with its date, and adds nothing.
    <Fact>
    Public Sub TheSameScaleTwiceSaysItExists()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   MainForm.tbMainControl.SelectedTab = MainForm.tbCreate
                   ' Same name and the same items 0, 1, 2 as the small scale, so the submission is
                   ' refused and nothing is added.
                   Make.Scale(MainForm, "Τεστ", 0, 1, 2)
                   Assert.Single(MainForm.ActiveScales)
                   ' The status strip shows the exists message joined to the existing scale's
                   ' DateSubmitted.
                   Assert.Equal(StringsRepository.txtScaleExist & MainForm.ActiveScales(0).DateSubmitted, MainForm.StStrfrmScaleAssistant.Text)
               End Sub)
    End Sub

End Class
