''' <summary>
''' The list, tab and button handlers of the main window, reached through the events that the
''' program joins them to.
''' </summary>
Public Class MainWindowListTests

    ''' <summary>
    ''' Builds a single left- or right-button press at point (5, 5) with no wheel movement; the
    ''' right-click test passes it to a list's mouse-up after focusing row 0.
    ''' </summary>
    Private Shared Function Click(ByVal Button As MouseButtons) As MouseEventArgs
        Return New MouseEventArgs(Button, 1, 5, 5, 0)
    End Function

    ''' <summary>
    ''' Selects tab 0 and then tab 1, so the selection changes even when tab 1 is already shown,
    ''' because setting SelectedIndex to its current value raises no SelectedIndexChanged; the first
    ''' test shows such a switch refilling the lists. It returns the same form so a call can be
    ''' chained, as in ManageTab(MainForm).lstItems.
    ''' </summary>
    Private Shared Function ManageTab(ByVal MainForm As frmScaleAssistant) As frmScaleAssistant
        MainForm.tbMainControl.SelectedIndex = 0
        MainForm.tbMainControl.SelectedIndex = 1
        Return MainForm
    End Function

    <Fact>
    Public Sub SwitchingTabsRefillsTheLists()
        Ui.Run(Sub()
                   Dim MainForm = Make.SmallScale()
                   ' Both lists are emptied by hand first, so the counts below can only come from
                   ' the tab switch: three items (Ε1, Ε2, Ε3) and one scale, as Make.SmallScale
                   ' builds them.
                   MainForm.lstItems.Items.Clear()
                   MainForm.lstScales.Items.Clear()
                   ManageTab(MainForm)
                   Assert.Equal(3, MainForm.lstItems.Items.Count)
                   Assert.Equal(1, MainForm.lstScales.Items.Count)
                   ' The lists draw their own rows: once painted, a row has the colour its drawing gives it.
                   Application.DoEvents()
                   Assert.Equal(MainForm.ColorOfTheBackground, MainForm.lstScales.Items(0).BackColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub AClickOnAScaleEnablesItsExports()
        Ui.Run(Sub()
                   Dim MainForm = ManageTab(Make.SmallScale())
                   ' Before any row is clicked no export is possible; Make.SmallScale makes Ε3 as
                   ' a free-answer item, and that is the open question that keeps Calc disabled
                   ' after the click.
                   Assert.False(MainForm.btnSubmitToWriter.Enabled)
                   Ui.ClickRow(MainForm.lstScales, 0)
                   Assert.True(MainForm.btnSubmitToWriter.Enabled)
                   Assert.True(MainForm.btnSubmitToHTML.Enabled)
                   ' The scale has an open question, so it cannot be scored.
                   Assert.False(MainForm.btnSubmitToCalc.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickOrEnterOpensTheRowForModification()
        Ui.Run(Sub()
                   Dim MainForm = ManageTab(Make.SmallScale())
                   ' Row 0 is the only set, Συμφωνία; after the double-click the editor is in
                   ' modify mode, which shows in the submit button's text and in the set's name
                   ' copied into the name field.
                   MainForm.lstValueCorrespondence.Items(0).Focused = True
                   Ui.Raise(MainForm.lstValueCorrespondence, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal(StringsRepository.txtModifyValueCorrespondence, MainForm.btnSubmitNewValueCorrespondence.Text)
                   Assert.Equal("Συμφωνία", MainForm.txtValCorrShortName.Text)

                   ' ManageTab is called again before each list, so each list is reached through a
                   ' fresh switch to tab 1; row 1 here is the item Ε2.
                   ManageTab(MainForm).lstItems.Items(1).Focused = True
                   Ui.Raise(MainForm.lstItems, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal(StringsRepository.txtModifyItem, MainForm.btnSubmitNewItem.Text)

                   ManageTab(MainForm).lstScales.Items(0).Focused = True
                   ' For scales the Enter key, on release, opens the row as the double-click does;
                   ' the scale's name Τεστ lands in the multiple-items name field.
                   Ui.Raise(MainForm.lstScales, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   Assert.Equal(StringsRepository.txtModifyScale, MainForm.btnSubmitMultipleItems.Text)
                   Assert.Equal("Τεστ", MainForm.txtNameOfMultipleItemsScales.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRemovesTheScaleOnlyWhenConfirmed()
        Ui.Run(Sub()
                   Dim MainForm = ManageTab(Make.SmallScale())
                   MainForm.lstScales.Items(0).Focused = True
                   ' The first Delete is answered with Abort and the scale stays; the row is then
                   ' focused again, and the second Delete, answered with OK, removes it.
                   Ui.Answer(Of frmMyMessageBox)("btnAbort")
                   Ui.Raise(MainForm.lstScales, "OnKeyUp", New KeyEventArgs(Keys.Delete))
                   Assert.Equal(1, MainForm.ActiveScales.Count)
                   MainForm.lstScales.Items(0).Focused = True
                   Ui.Answer(Of frmMyMessageBox)("btnOK")
                   Ui.Raise(MainForm.lstScales, "OnKeyUp", New KeyEventArgs(Keys.Delete))
                   Assert.Equal(0, MainForm.ActiveScales.Count)
                   ' Removing the scale leaves its three items in place.
                   Assert.Equal(3, MainForm.ActiveItems.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARightClickEnablesTheMenuEntriesOfTheRowUnderThePointer()
        Ui.Run(Sub()
                   Dim MainForm = ManageTab(Make.SmallScale())
                   For Each Pair In {Tuple.Create(MainForm.lstValueCorrespondence, MainForm.cmsForValueCorrespondence),
                                     Tuple.Create(MainForm.lstItems, MainForm.cmsForItems),
                                     Tuple.Create(MainForm.lstScales, MainForm.cmsForScales)}
                       ' Entry 1 of each menu is disabled first, so finding it enabled afterwards
                       ' shows that the right mouse-up on the focused row enabled it.
                       Pair.Item2.Items(1).Enabled = False
                       Pair.Item1.Items(0).Focused = True
                       Ui.Raise(Pair.Item1, "OnMouseUp", Click(MouseButtons.Right))
                       Assert.True(Pair.Item2.Items(1).Enabled)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub AColumnClickSortsTheListAndMarksTheHeader()
        Ui.Run(Sub()
                   Dim MainForm = ManageTab(Make.SmallScale())
                   ' The scale list starts enlarged over the others; the user restores it first.
                   MainForm.btnMinimizelstScales.PerformClick()
                   ' Two clicks on column 0 leave the rows in descending code order, 2, 1, 0, and
                   ' the header text prefixed with "< "; the codes are read from the first
                   ' sub-item of each row.
                   Dim Column = MainForm.lstItems.Columns(0)
                   Ui.Raise(MainForm.lstItems, "OnColumnClick", New ColumnClickEventArgs(0))
                   Ui.Raise(MainForm.lstItems, "OnColumnClick", New ColumnClickEventArgs(0))
                   Assert.StartsWith("< ", Column.Text)
                   Dim Codes = MainForm.lstItems.Items.Cast(Of ListViewItem).Select(Function(Row) CInt(Row.SubItems(0).Text)).ToList()
                   Assert.Equal(New List(Of Integer) From {2, 1, 0}, Codes)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheListButtonsEnlargeRestoreAndSwitchColumns()
        Ui.Run(Sub()
                   Dim MainForm = ManageTab(Make.SmallScale())
                   ' The program starts with the scale list enlarged.
                   Dim ScalesHeight = MainForm.lstScales.Height
                   MainForm.btnMinimizelstScales.PerformClick()
                   Assert.True(MainForm.lstScales.Height < ScalesHeight)
                   Assert.True(MainForm.lstItems.Visible)
                   MainForm.btnMaximizelstScales.PerformClick()
                   Assert.Equal(ScalesHeight, MainForm.lstScales.Height)
                   Assert.False(MainForm.lstItems.Visible)
                   ' The scale list is restored again so that lstItems is visible before its own
                   ' buttons are tried; enlarging it must grow it, and restoring must give back
                   ' its earlier height.
                   MainForm.btnMinimizelstScales.PerformClick()

                   Dim ItemsHeight = MainForm.lstItems.Height
                   MainForm.btnMaximizelstItems.PerformClick()
                   Assert.True(MainForm.lstItems.Height > ItemsHeight)
                   MainForm.btnMinimizelstItems.PerformClick()
                   Assert.Equal(ItemsHeight, MainForm.lstItems.Height)

                   ' The show-less-or-all button changes how many columns the scale list has,
                   ' while its single row remains.
                   Dim Columns = MainForm.lstScales.Columns.Count
                   MainForm.btnShowLessOrAllpnlShowAll.PerformClick()
                   Assert.NotEqual(Columns, MainForm.lstScales.Columns.Count)
                   Assert.Equal(1, MainForm.lstScales.Items.Count)
               End Sub)
    End Sub

End Class
