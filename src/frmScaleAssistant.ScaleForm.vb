' Runs the scale-editing side of the form. The user moves items between an available list and a
' selected list by drag and drop, double-click or the transfer buttons, reorders the selected list
' with the up and down buttons, and submits the result as a new or modified scale. On submission
' the name and selection are checked and a scale is built from the form. That scale either
' replaces the edited scale at its position in ActiveScales, keeping the old item order for items
' still present, or is appended as a new scale; the scale list is then refreshed and the
' environment saved. The remaining handlers enlarge one of the three lists on the show-all panel,
' restore the normal layout, and rebuild the multiple-item grid.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared ItemDrag handler for both lists: it copies the sender's selected rows into an array
    ''' and starts a Move drag that carries the array under the
    ''' "System.Windows.Forms.ListViewItem()" format name. Because sender is typed Object, the
    ''' member calls on it are late-bound.
    ''' </summary>
    Private Sub ListView_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstSelectedItemsOrScales.ItemDrag, lstAvailableItemsOrScales.ItemDrag

        Dim i As Integer
        Dim lvi As ListViewItem
        ' The upper bound is Count - 1, so the array has one slot per selected row, and i fills
        ' the slots in selection order.
        Dim lviArray(sender.SelectedItems.Count - 1) As ListViewItem
        i = 0
        For Each lvi In sender.SelectedItems
            lviArray(i) = lvi
            i += 1
        Next lvi

        ' DragEnter tests for this same format string and DragDrop reads it back, so both must
        ' stay identical to this one.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", lviArray), DragDropEffects.Move)

    End Sub
    Private Sub ListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstSelectedItemsOrScales.DragEnter, lstAvailableItemsOrScales.DragEnter
        ' Only drags that carry the ListViewItem array format produced by ItemDrag are accepted;
        ' any other data gets the no-drop effect.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' For each dragged row, takes the inner code from its first column and removes a row from the
    ''' list the drag appears to come from. It then adds the matching ActiveItems entry to the list
    ''' that received the drop (sender).
    ''' </summary>
    Private Sub ListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstSelectedItemsOrScales.DragDrop, lstAvailableItemsOrScales.DragDrop

        ' GetData returns Object, so this assignment depends on late conversion to the
        ' ListViewItem array.
        Dim lviArray() As ListViewItem = e.Data.GetData("System.Windows.Forms.ListViewItem()")
        Dim i As Integer
        Dim lvi As ListViewItem
        i = 0
        Dim Position As Integer
        Dim ITEM_InnerCode As Integer
        Dim ItemAlreadyExistInDestinationListView As Boolean
        Dim Objitem

        For Each lvi In lviArray
            ' The first column holds the inner code and is converted to Integer here; i indexes
            ' the same element that lvi holds.
            ITEM_InnerCode = lviArray(i).SubItems(0).Text
            ItemAlreadyExistInDestinationListView = False
            ' If the code is present in lstSelectedItemsOrScales, the drag is taken to have
            ' started from that list.
            For Each Objitem In lstSelectedItemsOrScales.Items
                If Objitem.Subitems(0).text = ITEM_InnerCode Then
                    lstSelectedItemsOrScales.Items.Remove(lstSelectedItemsOrScales.SelectedItems.Item(0))
                    ItemAlreadyExistInDestinationListView = True
                End If
            Next

            ' A row is removed from the available list only when the code was not found in the
            ' selected list.
            If ItemAlreadyExistInDestinationListView = False Then
                lstAvailableItemsOrScales.Items.Remove(lstAvailableItemsOrScales.SelectedItems.Item(0))
            End If

            ' The full item is looked up in ActiveItems by inner code, and -1 is passed as the
            ' position, the same argument the double-click handlers pass.
            Position = FindItemPositionInActiveListFromInnerCode(ITEM_InnerCode)
            ActiveItems(Position).PutTheItemIntoTheListView(sender, -1)

            i += 1
        Next lvi
    End Sub

    ''' <summary>
    ''' Moves every selected row of the available list into the selected list, then deletes the
    ''' originals from the available list.
    ''' </summary>
    Private Sub btnGoToSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoToSelected.Click




        If lstAvailableItemsOrScales.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim Item As New ListViewItem
        Dim ListOfIndexes As New System.Collections.Generic.List(Of Integer)
        Dim i As Integer = 0


        For Each Item In lstAvailableItemsOrScales.Items
            If Item.Selected = True Then
                ' Each row is rebuilt through GetFromTheListView and added to the other list while
                ' the available list is still being enumerated, so its removal is postponed until
                ' after the loop.
                GetFromTheListView(Item, 3).PutTheItemIntoTheListView(lstSelectedItemsOrScales)
                ListOfIndexes.Add(Item.Index)
            End If
        Next
        ' The indices were collected in ascending order, and removing from the highest down keeps
        ' the lower ones valid. For example, with rows 1 and 3 selected, removing row 3 first
        ' leaves row 1 at index 1, whereas removing row 1 first would shift the old row 3 to index
        ' 2.
        ListOfIndexes.Reverse()
        For Each i In ListOfIndexes
            Me.lstAvailableItemsOrScales.Items.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' Does the same as btnGoToSelected_Click in the opposite direction, also collecting indices
    ''' first and removing them in reverse.
    ''' </summary>
    Private Sub btnReturnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReturnBack.Click
        If lstSelectedItemsOrScales.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim Item As New ListViewItem
        Dim ListOfIndexes As New System.Collections.Generic.List(Of Integer)
        Dim i As Integer = 0


        For Each Item In lstSelectedItemsOrScales.Items
            If Item.Selected = True Then
                GetFromTheListView(Item, 3).PutTheItemIntoTheListView(lstAvailableItemsOrScales)
                ListOfIndexes.Add(Item.Index)
            End If
        Next
        ListOfIndexes.Reverse()
        For Each i In ListOfIndexes
            lstSelectedItemsOrScales.Items.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' Moves each selected row of the selected list up one place by swapping it with the row above.
    ''' Scanning runs from the top so that a block of adjacent selected rows moves up together.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If lstSelectedItemsOrScales.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim i As Integer = 0

        Do

            ' Row 0 cannot move up, hence the i > 0 test; And evaluates both operands, and both
            ' are valid for any i in range.
            If lstSelectedItemsOrScales.Items(i).Selected = True And i > 0 Then

                Dim ItemX As New clsItem
                Dim ItemY As New clsItem

                ItemX = GetFromTheListView(lstSelectedItemsOrScales.Items(i), 3)
                ItemY = GetFromTheListView(lstSelectedItemsOrScales.Items(i - 1), 3)

                ' Both item objects are rebuilt from their rows before either row is written back,
                ' so neither write reads a row that has already been overwritten.
                ItemX.PutTheItemIntoTheListView(lstSelectedItemsOrScales, i - 1)
                ItemY.PutTheItemIntoTheListView(lstSelectedItemsOrScales, i)

            End If
            ' The selection follows the moved item to i - 1, a row the rising scan has already
            ' passed, so the item is not moved twice. For example, with rows 2 and 3 selected, i =
            ' 2 moves row 2's item to row 1 and i = 3 moves row 3's item to row 2, leaving rows 1
            ' and 2 selected.
            If lstSelectedItemsOrScales.Items(i).Selected = True And i > 0 Then
                lstSelectedItemsOrScales.Items(i - 1).Selected = True
                lstSelectedItemsOrScales.Items(i).Selected = False
            End If
            i += 1
        Loop While i < lstSelectedItemsOrScales.Items.Count
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' The early exit guarantees at least one row, so the last row is valid on the first pass.
        If lstSelectedItemsOrScales.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Scanning from the bottom moves a block of selected rows down together, as btnUp's scan
        ' from the top moves it up.
        Dim i As Integer = lstSelectedItemsOrScales.Items.Count - 1
        Do
            ' The last row cannot move down.
            If lstSelectedItemsOrScales.Items(i).Selected = True And i < lstSelectedItemsOrScales.Items.Count - 1 Then

                Dim ItemX As New clsItem
                Dim ItemY As New clsItem

                ItemX = GetFromTheListView(lstSelectedItemsOrScales.Items(i), 3)
                ItemY = GetFromTheListView(lstSelectedItemsOrScales.Items(i + 1), 3)

                ItemX.PutTheItemIntoTheListView(lstSelectedItemsOrScales, i + 1)
                ItemY.PutTheItemIntoTheListView(lstSelectedItemsOrScales, i)

                ' The selection follows the item to i + 1, and because i only decreases
                ' afterwards, that row is not visited again.
                lstSelectedItemsOrScales.Items(i + 1).Selected = True
                lstSelectedItemsOrScales.Items(i).Selected = False
            End If
            i -= 1
        Loop While i >= 0
    End Sub

    ''' <summary>
    ''' Resets the new-scale panel: the font is set one size below FormLetterSize, the name and
    ''' description are blanked, the submit button is labelled for a new scale, the module list is
    ''' prepared and the control colors are applied.
    ''' </summary>
    Private Sub InitpnlNewScaleOrQuestionnaire()
        pnlNewScaleOrQuestionnaire.Font = New Font(Me.Font.FontFamily, FormLetterSize - 1, FontStyle.Regular)

        txtScaleOrQuestionnaireDescription.Text = Nothing
        txtScaleOrQuestionnaireLongName.Text = Nothing
        ' SubmitScale picks its mode by comparing this button text in its Select Case, so setting
        ' txtSubmitScale here puts the panel back into create mode.
        btnNewScaleOrQuestionnaireSubmit.Text = StringsRepository.txtSubmitScale

        PrepareListOfAvailableModules()

        With Me
            .SetColorsToButton(btnNewScaleOrQuestionnaireAbort)
            .SetColorsToButton(btnNewScaleOrQuestionnaireSubmit)

            .SetColorsToTextBox(TextBox1)
            .SetColorsToTextBox(TextBox8)

        End With
    End Sub

    ''' <summary>
    ''' Merges the item orders. Items of the old scale at Position that are still in ModifiedScale
    ''' keep their old order, and items new to ModifiedScale are appended in its order; the result
    ''' is written back through the ByRef argument. For example, old order 5, 7, 9 and new order 9,
    ''' 5, 2 keep 5 and 9, append 2, and give 5, 9, 2.
    ''' </summary>
    Private Sub FindIfTheNewSubmittedItemsAreAlreadyExistInItemOrderOfAppearanceAndArrange(ByRef ModifiedScale As clsScale, ByVal Position As Integer)

        ' The array holds one flag per entry of the old order; with an empty order the upper bound
        ' is -1 and the array is empty.
        Dim NoLongerInScale(ActiveScales(Position).ItemOrderOfAppearance.Count - 1) As Boolean
        Dim i As Integer
        For i = 0 To ActiveScales(Position).ItemOrderOfAppearance.Count - 1
            If Not ModifiedScale.ItemOrderOfAppearance.Contains(ActiveScales(Position).ItemOrderOfAppearance.Item(i)) Then
                NoLongerInScale(i) = True
            Else
                NoLongerInScale(i) = False
            End If
        Next

        Dim FinalListOfItemOrderOfAppearance As New System.Collections.Generic.List(Of Integer)

        For i = 0 To ActiveScales(Position).ItemOrderOfAppearance.Count - 1
            If NoLongerInScale(i) = False Then
                FinalListOfItemOrderOfAppearance.Add(ActiveScales(Position).ItemOrderOfAppearance.Item(i))
            End If
        Next

        For i = 0 To ModifiedScale.ItemOrderOfAppearance.Count - 1
            If Not ActiveScales(Position).ItemOrderOfAppearance.Contains(ModifiedScale.ItemOrderOfAppearance.Item(i)) Then
                FinalListOfItemOrderOfAppearance.Add(ModifiedScale.ItemOrderOfAppearance.Item(i))
            End If
        Next

        ' The merged list replaces ModifiedScale's list object rather than being copied into it.
        ModifiedScale.ItemOrderOfAppearance = FinalListOfItemOrderOfAppearance

    End Sub
    ''' <summary>
    ''' Rebuilds ActiveScales with buffer at index pos by copying the entries before pos, then the
    ''' merged buffer, then the entries after pos, which drops the old scale at pos. pos must be a
    ''' valid index, because the merge reads ActiveScales(pos).
    ''' </summary>
    Public Sub ReplaceScaleInTheActiveList(ByRef buffer As clsScale, ByVal pos As Integer)
        With Me
            Dim tmpList As New List(Of clsScale)
            Dim i As Integer
            For i = 0 To pos - 1
                tmpList.Add(.ActiveScales.Item(i))
            Next

            ' The merge must run before ActiveScales is cleared, because it reads the old scale at
            ' pos.
            .FindIfTheNewSubmittedItemsAreAlreadyExistInItemOrderOfAppearanceAndArrange(buffer, pos)

            tmpList.Add(buffer)

            For i = pos + 1 To .ActiveScales.Count - 1
                tmpList.Add(.ActiveScales.Item(i))
            Next
            ' The existing list instance is cleared and refilled rather than replaced with
            ' tmpList.
            .ActiveScales.Clear()

            Dim tmpScale As clsScale
            For Each tmpScale In tmpList
                .ActiveScales.Add(tmpScale)
            Next

        End With

    End Sub
    Private Sub btnNewScaleOrQuestionnaireAbort_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewScaleOrQuestionnaireAbort.Click
        ' Passing Nothing leaves no create panel shown, which abandons the panel without saving.
        ShowCreatePanel(Nothing)
    End Sub

    Private Sub SubmitScale()

        Dim newScale As New clsScale
        Dim ExistingScalePosition As Integer

        With Me
            ' An empty name or an empty selection stops the method with a pop-up message before
            ' any scale is built or stored.
            If .txtScaleOrQuestionnaireLongName.Text = "" Then
                MyPopUpMessage(StringsRepository.txtEmptyScaleName, Width, Height, True, -1)
                Exit Sub
            Else
                If .lstSelectedItemsOrScales.Items.Count = 0 Then
                    MyPopUpMessage(StringsRepository.txtNoItemsSelected, Width, Height, True, -1)
                    Exit Sub
                Else
                    .GetScaleFromSubmitForm(newScale)
                    ' The mode comes from the submit button's text; text that matches neither
                    ' repository string skips both branches but still reaches SetCounters and the
                    ' panel reset below.
                    Select Case .btnNewScaleOrQuestionnaireSubmit.Text
                        Case StringsRepository.txtModifyScale
                            ' Or, not OrElse, is used here, so both the long name and the
                            ' description are checked even when the first check already returns
                            ' True.
                            If _
                            .StringIntegrityIsNotOkAndUserWishToContinueTyping(.txtScaleOrQuestionnaireLongName.Text, StringsRepository.txtScaleLongnamedd) _
                            Or _
                            .StringIntegrityIsNotOkAndUserWishToContinueTyping(.txtScaleOrQuestionnaireDescription.Text, StringsRepository.txtScaleDescriptiondd) Then
                                Exit Sub
                            End If
                            ' The edited scale's inner code is copied onto the rebuilt scale,
                            ' which is then placed at the position that code currently occupies in
                            ' ActiveScales.
                            newScale.InnerCode = .ModifiedScaleInnerCode
                            ReplaceScaleInTheActiveList(newScale, .FindScalePositionInActiveListFromInnerCode(.ModifiedScaleInnerCode))
                            ' Both branches run the same steps after a change: refresh lstScales,
                            ' clear CanCloseApplication, update the main window text and save the
                            ' environment.
                            .RefreshScalesListView(.lstScales)
                            .CanCloseApplication = False
                            .ChangeTextOfTheMainWindow()
                            .SaveEnviroment()

                            InitpnlNewScaleOrQuestionnaire()
                            StStrfrmScaleAssistant.Text = StringsRepository.txtThisScaleModifiedSuccesfully
                        Case StringsRepository.txtSubmitScale
                            ' On a match, ExistingScalePosition is the position of the existing scale in
                            ' ActiveScales, whose date is reported.
                            If newScale.AlreadyExistInActiveScaleList(ExistingScalePosition, False) Then
                                StStrfrmScaleAssistant.Text = StringsRepository.txtScaleExist _
                                & ActiveScales(ExistingScalePosition).DateSubmitted
                                Exit Sub
                            End If
                            If _
                            .StringIntegrityIsNotOkAndUserWishToContinueTyping(.txtScaleOrQuestionnaireLongName.Text, StringsRepository.txtScaleLongnamedd) _
                            Or _
                            .StringIntegrityIsNotOkAndUserWishToContinueTyping(.txtScaleOrQuestionnaireDescription.Text, StringsRepository.txtScaleDescriptiondd) Then
                                Exit Sub
                            End If

                            ' A new inner code is assigned only after the duplicate and text
                            ' checks pass, and the scale is then appended to the end of
                            ' ActiveScales.
                            newScale.SetInnerCode()
                            ActiveScales.Add(newScale)
                            .RefreshScalesListView(.lstScales)
                            .CanCloseApplication = False
                            .ChangeTextOfTheMainWindow()
                            .SaveEnviroment()
                            StStrfrmScaleAssistant.Text = StringsRepository.txtTheScaleHasSubmitedSuccesfully

                    End Select
                    ' SetCounters runs after whichever branch reaches this point.
                    .SetCounters()
                End If
            End If

        End With
        ' A submission that reaches this point clears the panel and switches to the manage tab's
        ' show-all view; the early exits above skip this, so the user's input stays in place for
        ' correction.
        InitpnlNewScaleOrQuestionnaire()
        tbMainControl.SelectedTab = tbManage
        ShowManagePanel(pnlShowAll)
        InitpnlShowAll()
    End Sub

    Private Sub btnNewScaleOrQuestionnaireSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewScaleOrQuestionnaireSubmit.Click
        ' The name is checked before SubmitScale is called, and SubmitScale also checks it again
        ' itself.
        If TextBoxIsEmpty(txtScaleOrQuestionnaireLongName) Then
            MyPopUpMessage(StringsRepository.txtPleaseFillTheBlankFields, Width, Height, True, -1)
        Else
            SubmitScale()
        End If
    End Sub

    Private Sub SetInfoLabelText(ByVal Message As String, Optional ByVal KeepLog As Boolean = True)
        ' KeepLog defaults to True, so a message is logged unless the caller passes False.
        If KeepLog Then
            KeepLogFile(Message)
        End If
        lblInformation.Text = Message
    End Sub

    Private Sub btnCreateScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateScale.Click
        ' An ItemIndex of 0 is treated as having no items to build a scale from. Otherwise the
        ' panel is shown before it is initialised and prepared.
        If ItemIndex = 0 Then
            SetInfoLabelText(StringsRepository.txtNoAvailableItemsFirstCreate)
            Exit Sub
        End If

        ShowCreatePanel(pnlNewScaleOrQuestionnaire)
        InitpnlNewScaleOrQuestionnaire()
        PreparepnlNewScaleOrQuestionnaire()
    End Sub

    ''' <summary>
    ''' Rebuilds the multiple-item grid with one prompt column at width -1 and ten choice/value
    ''' column pairs at width 110. It also makes the name box editable and empty and puts the submit
    ''' button into create mode.
    ''' </summary>
    Private Sub InitMultipleItemDataGrid()
        ' Rows and columns are cleared first so that opening the grid again does not add a second set.
        dgrMultipleitems.Rows.Clear()
        dgrMultipleitems.Columns.Clear()

        InsertColumnToDataGrid("promt", "Εκφώνηση", -1, False, DataGridViewContentAlignment.MiddleLeft, True)
        InsertColumnToDataGrid("choice1", "Επιλογή 1η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value1", "Βαθμός 1ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice2", "Επιλογή 2η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value2", "Βαθμός 2ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice3", "Επιλογή 3η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value3", "Βαθμός 3ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice4", "Επιλογή 4η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value4", "Βαθμός 4ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice5", "Επιλογή 5η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value5", "Βαθμός 5ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice6", "Επιλογή 6η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value6", "Βαθμός 6ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice7", "Επιλογή 7η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value7", "Βαθμός 7ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice8", "Επιλογή 8η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value8", "Βαθμός 8ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice9", "Επιλογή 9η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value9", "Βαθμός 9ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("choice10", "Επιλογή 10η", 110, False, DataGridViewContentAlignment.MiddleCenter, True)
        InsertColumnToDataGrid("value10", "Βαθμός 10ος", 110, False, DataGridViewContentAlignment.MiddleCenter, True)

        txtNameOfMultipleItemsScales.BackColor = Color.White
        txtNameOfMultipleItemsScales.ReadOnly = False
        txtNameOfMultipleItemsScales.Text = ""
        txtMultipleItemScaleDescription.Text = ""
        btnSubmitMultipleItems.Text = StringsRepository.txtSubmitScale
    End Sub

    Private Sub btnInsertFromSheet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInsertFromSheet.Click
        ShowCreatePanel(pnlMultipleItems)
        InitMultipleItemDataGrid()
        DataGridCharacter = 1
    End Sub

    ''' <summary>
    ''' Moves the focused row from the available list to the selected list. The item is found in
    ''' ActiveItems through the inner code in the row's first column and added to the other list.
    ''' </summary>
    Private Sub lstAvailableItemsOrScales_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstAvailableItemsOrScales.DoubleClick
        Dim HitInfo As ListViewHitTestInfo
        HitInfo = lstAvailableItemsOrScales.HitTest(Location)
        If HitInfo Is Nothing Then
            Exit Sub
        End If

        Dim Item As New clsItem

        Item = ActiveItems(FindItemPositionInActiveListFromInnerCode(lstAvailableItemsOrScales.FocusedItem.SubItems.Item(0).Text))

        Item.PutTheItemIntoTheListView(lstSelectedItemsOrScales, -1)

        ' The row is removed last, because its index is read from FocusedItem.
        lstAvailableItemsOrScales.Items.RemoveAt(lstAvailableItemsOrScales.FocusedItem.Index)

    End Sub


    ''' <summary>
    ''' Does the same as lstAvailableItemsOrScales_DoubleClick in the opposite direction.
    ''' </summary>
    Private Sub lstSelectedItemsOrScales_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstSelectedItemsOrScales.DoubleClick
        Dim HitInfo As ListViewHitTestInfo
        HitInfo = lstSelectedItemsOrScales.HitTest(Location)
        If HitInfo Is Nothing Then
            Exit Sub
        End If

        Dim Item As New clsItem

        Item = ActiveItems(FindItemPositionInActiveListFromInnerCode(lstSelectedItemsOrScales.FocusedItem.SubItems.Item(0).Text))

        Item.PutTheItemIntoTheListView(lstAvailableItemsOrScales, -1)

        lstSelectedItemsOrScales.Items.RemoveAt(lstSelectedItemsOrScales.FocusedItem.Index)
    End Sub

    ''' <summary>
    ''' Enlarges lstValueCorrespondence to 90% of pnlShowAll's width and 95% of its height, with 5%
    ''' margins, and hides the other two lists, their labels, their maximize buttons and the three
    ''' export buttons. For example, a 1000 by 600 panel gives a 900 by 570 list at (50, 30).
    ''' </summary>
    Private Sub btnMaximizelstValueCorrespondence_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMaximizelstValueCorrespondence.Click
        CloseAll("frmPopUpWindow")

        lblAvailableScales.Hide()
        lblAvailableItems.Hide()

        btnMaximizelstItems.Hide()
        btnMaximizelstScales.Hide()
        lstScales.Hide()
        lstItems.Hide()
        ' This value is taken from lstItems' bounds before any resizing, and all three maximize
        ' handlers take it from lstItems.
        LowerLimitOfLists = lstItems.Top + lstItems.Height


        lstValueCorrespondence.Width = 0.9 * pnlShowAll.Width
        lstValueCorrespondence.Height = 0.95 * pnlShowAll.Height
        lstValueCorrespondence.Left = 0.05 * pnlShowAll.Width
        lstValueCorrespondence.Top = 0.05 * pnlShowAll.Height


        ' The label is placed Me.Height / 35 above the list and centred on the list's width.
        lblAvailableValueCorrespondence.Top = lstValueCorrespondence.Top - Me.Height / 35
        lblAvailableValueCorrespondence.Left = lstValueCorrespondence.Left + lstValueCorrespondence.Width / 2 - (lblAvailableValueCorrespondence.Width / 2)

        btnMaximizelstValueCorrespondence.Hide()
        btnMinimizelstValueCorrespondence.Show()
        btnMinimizelstValueCorrespondence.Top = lstValueCorrespondence.Top
        ' The minimize button is placed at the list's top right corner.
        btnMinimizelstValueCorrespondence.Left = lstValueCorrespondence.Left + lstValueCorrespondence.Width

        btnSubmitToWriter.Visible = False
        btnSubmitToCalc.Visible = False
        btnSubmitToHTML.Visible = False
    End Sub

    ''' <summary>
    ''' Restores the normal layout: SetListViewSize with 4 sets the list's usual bounds. The label
    ''' and the maximize button are then positioned from those restored bounds, and the export
    ''' buttons are shown again.
    ''' </summary>
    Private Sub btnMinimizelstValueCorrespondence_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMinimizelstValueCorrespondence.Click
        CloseAll("frmPopUpWindow")

        lblAvailableScales.Show()
        lblAvailableItems.Show()
        btnMaximizelstScales.Show()
        btnMaximizelstItems.Show()
        lstScales.Show()
        lstItems.Show()

        SetListViewSize(lstValueCorrespondence, 4)

        lblAvailableValueCorrespondence.Top = lstValueCorrespondence.Top - Me.Height / 35
        lblAvailableValueCorrespondence.Left = lstValueCorrespondence.Left + lstValueCorrespondence.Width / 2 - (lblAvailableValueCorrespondence.Width / 2)

        btnMinimizelstValueCorrespondence.Hide()
        btnMaximizelstValueCorrespondence.Show()
        btnMaximizelstValueCorrespondence.Top = lstValueCorrespondence.Top
        btnMaximizelstValueCorrespondence.Left = lstValueCorrespondence.Left + lstValueCorrespondence.Width

        btnSubmitToWriter.Visible = True
        btnSubmitToCalc.Visible = True
        btnSubmitToHTML.Visible = True
    End Sub

    ''' <summary>
    ''' Does the same as the lstValueCorrespondence maximize handler, but for lstItems.
    ''' </summary>
    Private Sub btnMaximizelstItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMaximizelstItems.Click
        CloseAll("frmPopUpWindow")

        lblAvailableScales.Hide()
        lblAvailableValueCorrespondence.Hide()

        btnMaximizelstScales.Hide()
        btnMaximizelstValueCorrespondence.Hide()
        lstScales.Hide()
        lstValueCorrespondence.Hide()
        LowerLimitOfLists = lstItems.Top + lstItems.Height

        lstItems.Width = 0.9 * pnlShowAll.Width
        lstItems.Height = 0.95 * pnlShowAll.Height
        lstItems.Left = 0.05 * pnlShowAll.Width
        lstItems.Top = 0.05 * pnlShowAll.Height

        lblAvailableItems.Top = lstItems.Top - Me.Height / 35
        lblAvailableItems.Left = lstItems.Left + lstItems.Width / 2 - (lblAvailableItems.Width / 2)

        btnMaximizelstItems.Hide()
        btnMinimizelstItems.Show()
        btnMinimizelstItems.Top = lstItems.Top
        btnMinimizelstItems.Left = lstItems.Left + lstItems.Width

        btnSubmitToWriter.Visible = False
        btnSubmitToCalc.Visible = False
        btnSubmitToHTML.Visible = False
    End Sub

    Private Sub btnMinimizelstItems_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMinimizelstItems.Click
        CloseAll("frmPopUpWindow")

        lblAvailableScales.Show()
        lblAvailableValueCorrespondence.Show()

        btnMaximizelstScales.Show()
        btnMaximizelstValueCorrespondence.Show()
        lstScales.Show()
        lstValueCorrespondence.Show()

        ' The size argument here is 3, where the lstValueCorrespondence restore uses 4.
        SetListViewSize(lstItems, 3)

        lblAvailableItems.Top = lstItems.Top - Me.Height / 35
        lblAvailableItems.Left = lstItems.Left + lstItems.Width / 2 - (lblAvailableItems.Width / 2)

        btnMinimizelstItems.Hide()
        btnMaximizelstItems.Show()
        btnMaximizelstItems.Top = lstItems.Top
        btnMaximizelstItems.Left = lstItems.Left + lstItems.Width

        btnSubmitToWriter.Visible = True
        btnSubmitToCalc.Visible = True
        btnSubmitToHTML.Visible = True

    End Sub

    ''' <summary>
    ''' Enlarges lstScales with only 80% of the panel's height, leaving space for the buttons that
    ''' SetButtonsAbovelstScales positions. Unlike the other two maximize handlers, it leaves the
    ''' export buttons unchanged.
    ''' </summary>
    Private Sub btnMaximizelstScales_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMaximizelstScales.Click
        CloseAll("frmPopUpWindow")

        lblAvailableItems.Hide()
        lblAvailableValueCorrespondence.Hide()

        btnMaximizelstItems.Hide()
        btnMaximizelstValueCorrespondence.Hide()
        lstItems.Hide()
        lstValueCorrespondence.Hide()
        LowerLimitOfLists = lstItems.Top + lstItems.Height

        lstScales.Width = 0.9 * pnlShowAll.Width
        lstScales.Height = 0.8 * pnlShowAll.Height
        lstScales.Left = 0.05 * pnlShowAll.Width
        lstScales.Top = 0.05 * pnlShowAll.Height

        ' This is called after lstScales is resized, so the buttons are placed from its new
        ' bounds.
        SetButtonsAbovelstScales()

        lblAvailableScales.Top = lstScales.Top - Me.Height / 35
        lblAvailableScales.Left = lstScales.Left + lstScales.Width / 2 - (lblAvailableScales.Width / 2)

        btnMaximizelstScales.Hide()
        btnMinimizelstScales.Show()
        btnMinimizelstScales.Top = lstScales.Top
        btnMinimizelstScales.Left = lstScales.Left + lstScales.Width

    End Sub


End Class
