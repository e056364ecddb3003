' Drives the form's create and edit panels for value correspondences, items and scales. Each
' submit handler validates the fields and fills a fresh buffer. It then uses the submit button's
' caption to choose between replacing the entry found by a stored inner code and appending a new
' one. After a change it clears CanCloseApplication, updates the main window text and saves. The
' item panel switches between a free-answer box and a list of active correspondences, and the
' focused one is expanded into a vertical list whose inner code becomes the item's correspondence.
' Nine list views share owner-draw handlers, and two share one sort-state field.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in this order: blank fields, then non-numeric values, then, once the buffer
    ''' is filled, the per-choice text checks. A failed check exits before the active list, the
    ''' views or the form are touched, so the user keeps what was typed. The caption of the submit
    ''' button decides whether the buffer replaces an existing correspondence or is appended.
    ''' </summary>
    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitNewValueCorrespondence.Click
        Dim VCbuffer As New clsValueCorrespondence
        Dim i As Integer
        Dim position As Integer

        With Me

            ' Or, unlike OrElse, calls both checks even when the first one already returns True.
            If EmptyPromptsExists() = True Or _
            EmptyValuesExists() = True Then

                MyPopUpMessage(StringsRepository.txtPleaseFillTheBlankFields, Me.Width, Me.Height, True, -1)
                Exit Sub

            End If

            If AllValuesAreNumeric() = False Then

                MyPopUpMessage(StringsRepository.txtNonNumericValuesText, Me.Width, Me.Height, True, -1)
                Exit Sub

            End If

            ' The buffer is filled before the mode is chosen because both branches need it: the
            ' modify branch replaces an entry with it, and the submit branch compares it with the
            ' existing entries.
            GetValueCorrespondenceFromSubmitForm(VCbuffer)

            Select Case .btnSubmitNewValueCorrespondence.Text

                Case StringsRepository.txtModifyValueCorrespondence

                    ' Or evaluates all ten calls, so every choice box is checked even after one
                    ' reports a problem; any True result abandons the change.
                    If _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption1.Text, StringsRepository.txt1stChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption2.Text, StringsRepository.txt2ndChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption3.Text, StringsRepository.txt3rdChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption4.Text, StringsRepository.txt4thChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption5.Text, StringsRepository.txt5thChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption6.Text, StringsRepository.txt6thChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption7.Text, StringsRepository.txt7thChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption8.Text, StringsRepository.txt8thChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption9.Text, StringsRepository.txt9thChoice) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption10.Text, StringsRepository.txt10thChoice) _
                    Then

                        Exit Sub

                    End If

                    ' The position comes from the stored inner code of the entry being edited, and
                    ' the buffer takes that entry's inner code, so the replaced correspondence
                    ' keeps its identity and its place in the list.
                    position = .FindValueCorrespondencePositionInActiveListFromInnerCode(.ValueCorrespondenceToModifyInnerCode)
                    VCbuffer.InnerCode = .ActiveValueCorrespondences(position).InnerCode
                    ReplaceValueCorrespondenceInTheActiveList(VCbuffer, position)

                    ' These three steps follow every successful change, here and in the submit
                    ' branch: the close flag is cleared, the main window caption is updated and
                    ' the environment is saved.
                    .CanCloseApplication = False
                    .ChangeTextOfTheMainWindow()
                    .SaveEnviroment()

                Case StringsRepository.txtSubmitValueCorrespondence

                    ' The call leaves the index of the match in i, which is then used to show that
                    ' entry's DateSubmitted. A duplicate only shows a message and does not exit,
                    ' so the code falls through to the refresh and the form reset below, and the
                    ' typed values are cleared.
                    If VCbuffer.AlreadyExistInActiveValueCorrespondenceList(i, False) = True Then

                        MyPopUpMessage(StringsRepository.txtValueCorrespondenceExist & .ActiveValueCorrespondences(i).DateSubmitted, Me.Width, Me.Height, True, -1)

                    Else

                        If _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption1.Text, StringsRepository.txt1stChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption2.Text, StringsRepository.txt2ndChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption3.Text, StringsRepository.txt3rdChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption4.Text, StringsRepository.txt4thChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption5.Text, StringsRepository.txt5thChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption6.Text, StringsRepository.txt6thChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption7.Text, StringsRepository.txt7thChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption8.Text, StringsRepository.txt8thChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption9.Text, StringsRepository.txt9thChoice) Or _
                        .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtOption10.Text, StringsRepository.txt10thChoice) _
                        Then

                            Exit Sub

                        End If

                        .ActiveValueCorrespondences.Add(VCbuffer)
                        .SetCounters()

                        .CanCloseApplication = False
                        .ChangeTextOfTheMainWindow()
                        .SaveEnviroment()

                    End If

                Case Else

            End Select

            ' Reached after a replace, an append, a duplicate message or an unrecognised caption;
            ' only the early Exit Sub paths skip it.
            .RefreshItemsListView(lstItems)
            .SetCounters()

        End With

        ' After any completed pass, the value correspondence form is reset and the item panel is
        ' shown. InitpnlNewItem rebuilds its list of available correspondences from
        ' ActiveValueCorrespondences, so a new or changed one is offered there at once.
        InitializeNewValueCorrespondenceForm()

        RefreshValueCorrespondenceListView(lstValueCorrespondence)
        ShowCreatePanel(pnlNewItem)
        InitpnlNewItem()

    End Sub
    ''' <summary>
    ''' Shows the value correspondence panel, then calls the same reset that btnSubmit_Click uses
    ''' after a submit.
    ''' </summary>
    Private Sub btnCreateValueCorrespondence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateValueCorrespondence.Click

        ShowCreatePanel(pnlNewValueCorrespondence)
        InitializeNewValueCorrespondenceForm()

    End Sub
    ''' <summary>
    ''' Shared by nine list views. The caption is centred in a font one point smaller than
    ''' FormLetterSize. The fill's start and end colour are both ColorOfTheButtonsAndColumns, so the
    ''' gradient brush paints a single colour.
    ''' </summary>
    Private Sub listView3_DrawColumnHeader(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lstSelectedItemsOrScales.DrawColumnHeader, lstAvailableItemsOrScales.DrawColumnHeader, lstSelectedVerticalValCorr.DrawColumnHeader, lstAvailableValCorr.DrawColumnHeader, lstValueCorrespondence.DrawColumnHeader, lstItems.DrawColumnHeader, lstScales.DrawColumnHeader, lstModifyVCValCorr.DrawColumnHeader, lstModifyVCItems.DrawColumnHeader
        With e
            Using sf As New StringFormat()
                sf.Alignment = StringAlignment.Center
                .DrawBackground()
                Using headerFont As New Font(StringsRepository.txtFontOfColumns, FormLetterSize - 1, FontStyle.Regular)
                    ' Zero-width columns are skipped, such as the hidden inner-code column that
                    ' PrepareListOfpnlNewItem adds with width 0, because LinearGradientBrush
                    ' throws for a rectangle with no width.
                    If .Bounds.Width > 0 Then
                        Dim bkBrush As New System.Drawing.Drawing2D.LinearGradientBrush(.Bounds, ColorOfTheButtonsAndColumns, ColorOfTheButtonsAndColumns, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                        .Graphics.FillRectangle(bkBrush, .Bounds)
                        .Graphics.DrawString(.Header.Text, headerFont, Brushes.Black, .Bounds, sf)
                        bkBrush.Dispose()
                    End If
                End Using
            End Using
        End With

    End Sub
    Private Sub listView3_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lstSelectedItemsOrScales.DrawItem, lstAvailableItemsOrScales.DrawItem, lstSelectedVerticalValCorr.DrawItem, lstAvailableValCorr.DrawItem, lstValueCorrespondence.DrawItem, lstItems.DrawItem, lstScales.DrawItem, lstModifyVCValCorr.DrawItem, lstModifyVCItems.DrawItem
        With e
            .DrawDefault = True
            ' Even rows use the background colour and odd rows the list colour. DrawDefault then
            ' paints each row with its own BackColor. Setting BackColor repaints the row, so it is
            ' set only when it changes; otherwise every paint would ask for the next one.
            Select Case .ItemIndex Mod 2
                Case 0
                    If .Item.BackColor <> ColorOfTheBackground Then .Item.BackColor = ColorOfTheBackground
                Case 1
                    If .Item.BackColor <> ColorofTheListBackground Then .Item.BackColor = ColorofTheListBackground
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Only the column headers are custom painted; rows and sub items use the control's default
    ''' drawing.
    ''' </summary>
    Private Sub listView3_DrawSubItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lstSelectedItemsOrScales.DrawSubItem, lstAvailableItemsOrScales.DrawSubItem, lstSelectedVerticalValCorr.DrawSubItem, lstAvailableValCorr.DrawSubItem, lstValueCorrespondence.DrawSubItem, lstItems.DrawSubItem, lstScales.DrawSubItem, lstModifyVCValCorr.DrawSubItem, lstModifyVCItems.DrawSubItem

        e.DrawDefault = True

    End Sub

#Region "pnlNewItem"
    ''' <summary>
    ''' The three click handlers of this panel store SelectCreateNewItem and the id of the clicked
    ''' field in two shared fields; they differ only in that id.
    ''' </summary>
    Private Sub txtItemShortName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNewItemShortName.Click

        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectCreateNewItem
        PartOfTheFormThatGetFocus = IdNewItemShortName

    End Sub
    Private Sub txtItemPrompt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemPrompt.Click

        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectCreateNewItem
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtItemPrompt

    End Sub
    Private Sub txtSolutionOfTheExercise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSolutionOfTheExercise.Click

        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectCreateNewItem
        PartOfTheFormThatGetFocus = IdNewItemSolution

    End Sub
    ''' <summary>
    ''' The handler does not test Checked, so it does the same work when the button is cleared as
    ''' when it is set. With no correspondences available, it shows a message and selects free
    ''' answer instead, which runs rbtFreeAnswer_CheckedChanged and hides the list again.
    ''' </summary>
    Private Sub rbtMultipleChoice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtMultipleChoice.CheckedChanged

        If lstAvailableValCorr.Items.Count > 0 Then

            lstSelectedVerticalValCorr.Enabled = True
            lstAvailableValCorr.Enabled = True
            lstAvailableValCorr.Show()
            txtSolutionOfTheExercise.Hide()

            TextBox3.Text = StringsRepository.txtPleaseChooceAValueCorrespondence

        Else

            MyPopUpMessage(StringsRepository.txtNoAvailableValueCorrespondencesPleaseFirstInsertOne, Me.Width, Me.Height, True, -1)

            rbtFreeAnswer.Checked = True

        End If

    End Sub
    ''' <summary>
    ''' Also empties the vertical list of the chosen correspondence. Going back to multiple choice
    ''' then needs a new selection before btnSubmitNewItem_Click accepts the item.
    ''' </summary>
    Private Sub rbtFreeAnswer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFreeAnswer.CheckedChanged

        lstAvailableValCorr.Enabled = False
        lstSelectedVerticalValCorr.Enabled = False
        lstSelectedVerticalValCorr.Items.Clear()
        lstAvailableValCorr.Hide()
        txtSolutionOfTheExercise.Show()

        TextBox3.Text = StringsRepository.txtHintOrSolution

    End Sub
    ''' <summary>
    ''' Used by InitpnlNewItem. Unlike rbtFreeAnswer_CheckedChanged, it neither disables nor clears
    ''' the vertical list; InitpnlNewItem clears that list itself.
    ''' </summary>
    Private Sub ShowtxtBoxForTheSolution()

        lstAvailableValCorr.Enabled = False
        lstAvailableValCorr.Hide()
        txtSolutionOfTheExercise.Show()

        TextBox3.Text = StringsRepository.txtHintOrSolution

    End Sub
    ''' <summary>
    ''' The multiple-choice counterpart used by InitpnlNewItem. It shows a different hint from
    ''' rbtMultipleChoice_CheckedChanged and leaves the vertical list's Enabled state unchanged.
    ''' </summary>
    Private Sub ShowMultipleChoice()

        lstAvailableValCorr.Enabled = True
        lstAvailableValCorr.Show()
        txtSolutionOfTheExercise.Hide()

        TextBox3.Text = StringsRepository.txtClickOnTheDesiredValueCorrespondence

    End Sub
    ''' <summary>
    ''' Rebuilds the list from scratch, since Clear removes both columns and rows. Four fixed
    ''' columns (a zero-width inner code, short name, choices and date) are followed by one
    ''' Choice/Value pair per choice of the largest correspondence, with at least one pair. For
    ''' example, correspondences with 3 and 5 choices give maxValues 5 and 4 + 2×5 = 14 columns;
    ''' with no correspondences there are 6.
    ''' </summary>
    Private Sub PrepareListOfpnlNewItem()
        Dim numberOfvalues As Integer
        Dim maxValues As Integer = 0
        Dim i As Integer
        Dim columnWidth As Integer
        With lstAvailableValCorr

            .Clear()
            .BackColor = ColorofTheListBackground
            ' OwnerDraw is only switched on here, never off.
            If MakeOwnerDrawListView = True Then .OwnerDraw = True

            For Each vcorr In ActiveValueCorrespondences

                maxValues = Max(maxValues, vcorr.UserPrompt.Count)

            Next
            ' The division gives a Double that is rounded on assignment: a list width of 503 gives
            ' 100.6, so each visible column is 101 pixels wide.
            columnWidth = .Width / 5

            .Columns.Add(StringsRepository.txtInnerCode, 0, HorizontalAlignment.Center)
            .Columns.Add(StringsRepository.txtShortName, columnWidth, HorizontalAlignment.Center)
            .Columns.Add(StringsRepository.txtChoices, columnWidth, HorizontalAlignment.Center)
            .Columns.Add(StringsRepository.txtDateSubmitted, columnWidth, HorizontalAlignment.Center)
            .Columns.Add(StringsRepository.txtChoice, columnWidth, HorizontalAlignment.Center)
            .Columns.Add(StringsRepository.txtValue, columnWidth, HorizontalAlignment.Center)

            For i = 2 To maxValues

                .Columns.Add(StringsRepository.txtChoice, columnWidth, HorizontalAlignment.Center)
                .Columns.Add(StringsRepository.txtValue, columnWidth, HorizontalAlignment.Center)

            Next

            ' Rows are added in ActiveValueCorrespondences order. InitpnlNewItem later uses a
            ' position in that list as a row index to check the remembered correspondence.
            For Each vcorr In ActiveValueCorrespondences

                vcorr.PutTheValueCorrespondenceIntoTheListView(lstAvailableValCorr)

            Next
        End With

    End Sub
    ''' <summary>
    ''' Resets the item panel to create mode. The list has to be filled before the radio buttons are
    ''' set, because setting rbtMultipleChoice runs its handler, which tests the list's row count.
    ''' </summary>
    Private Sub InitpnlNewItem()
        Dim vc As clsValueCorrespondence
        Dim maxChoices As Integer = 0

        With Me

            .txtItemPrompt.BackColor = Color.White
            .txtNewItemShortName.BackColor = Color.White

            For Each vc In .ActiveValueCorrespondences

                maxChoices = .Max(maxChoices, vc.UserPrompt.Count)

            Next

            ' Setting this caption is what returns the panel to create mode after an edit, because
            ' btnSubmitNewItem_Click picks its branch from it.
            .btnSubmitNewItem.Text = StringsRepository.txtSubmitItem

            lstSelectedVerticalValCorr.Items.Clear()
            ' The list is built (columns and rows) before a remembered row is checked below, so the
            ' check stays.
            PrepareListOfpnlNewItem()

            ' Free answer is forced when it is the remembered default or when there is no
            ' correspondence to choose; otherwise multiple choice is shown.
            If .TheFreeChoiceIsTheDefault = True Or .ActiveValueCorrespondences.Count = 0 Then

                rbtFreeAnswer.Checked = True
                rbtMultipleChoice.Checked = False
                ShowtxtBoxForTheSolution()

            Else

                rbtFreeAnswer.Checked = False
                rbtMultipleChoice.Checked = True
                ShowMultipleChoice()

                ' Only a remembered code above NullValueCorrespondenceInnerCode is applied.
                ' CheckToChangeDefaultOptions stores the null code when remembering is off.
                If .ValueCorrespondenceToRemember > .NullValueCorrespondenceInnerCode Then
                    lstAvailableValCorr.Items(.FindValueCorrespondencePositionInActiveListFromInnerCode(.ValueCorrespondenceToRemember)).Checked = True
                End If

            End If

        End With
        ' The text fields are cleared last, after the list and radio buttons are set, and focus
        ' then goes to the prompt box.
        txtNewItemShortName.Text = Nothing
        txtItemPrompt.Text = Nothing
        txtSolutionOfTheExercise.Text = Nothing

        txtItemPrompt.Focus()

    End Sub
    ''' <summary>
    ''' Hides every create panel and sets the formula target to 0.
    ''' </summary>
    Private Sub btnAbortNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbortNewItem.Click

        ShowCreatePanel(Nothing)
        FormThatCallForMathematicalFormulas = 0

    End Sub
    ''' <summary>
    ''' Fills buffer from the item panel. SetInnerCode runs first; in modify mode the caller then
    ''' overwrites that code with the edited item's code. A blank or whitespace-only short name
    ''' becomes txtExercise, a space and the current date and time.
    ''' </summary>
    Public Sub GetItemFromSubmitForm(ByRef buffer As clsItem)

        buffer.SetInnerCode()

        With buffer

            If Len(Trim(txtNewItemShortName.Text)) = 0 Then
                .Name = StringsRepository.txtExercise & " " & Now
            Else
                .Name = txtNewItemShortName.Text
            End If
            .Prompt = txtItemPrompt.Text
            .Solution = txtSolutionOfTheExercise.Text
            If rbtFreeAnswer.Checked = True Then
                .ValueCorrespondence = NullValueCorrespondenceInnerCode
            Else
                ' Sub item 2 of each vertical row holds the correspondence's inner code, added in
                ' lstNewItemVerticalValCorr_SelectedIndexChanged. Every row carries the same code,
                ' so row 0 is enough. btnSubmitNewItem_Click rejects multiple choice with an empty
                ' vertical list before this runs.
                .ValueCorrespondence = lstSelectedVerticalValCorr.Items.Item(0).SubItems(2).Text
            End If
            .DateSubmitted = Today()

        End With

    End Sub
    ''' <summary>
    ''' This rebuilds the list as the items before pos, then buffer, then the items after pos, so
    ''' the count does not change. For example, 4 items with pos 2 become [0, 1, buffer, 3]. pos
    ''' must lie between 0 and Count-1. The copy goes to RebuiltItems first because clearing ActiveItems
    ''' would otherwise lose the items. Refilling the same list object keeps other references to
    ''' ActiveItems valid.
    ''' </summary>
    Public Sub ReplaceItemInTheActiveList(ByRef buffer As clsItem, ByVal pos As Integer)
        Dim RebuiltItems As New List(Of clsItem)
        Dim i As Integer
        Dim tmp As clsItem

        With Me

            For i = 0 To pos - 1

                RebuiltItems.Add(.ActiveItems.Item(i))

            Next

            RebuiltItems.Add(buffer)

            For i = pos + 1 To .ActiveItems.Count - 1

                RebuiltItems.Add(.ActiveItems.Item(i))

            Next

            .ActiveItems.Clear()

            For Each tmp In RebuiltItems

                .ActiveItems.Add(tmp)

            Next

        End With

    End Sub
    ''' <summary>
    ''' Called after an item is submitted and before the panel is reset, so the next InitpnlNewItem
    ''' uses the new defaults. When remembering is off, only the remembered correspondence is reset
    ''' and TheFreeChoiceIsTheDefault keeps its earlier value. With multiple choice and no checked
    ''' row, the earlier remembered code also stays.
    ''' </summary>
    Private Sub CheckToChangeDefaultOptions()
        Dim i As Integer
        With Me
            If chkRememberChoices.Checked Then
                If rbtFreeAnswer.Checked Then
                    .TheFreeChoiceIsTheDefault = True
                Else
                    .TheFreeChoiceIsTheDefault = False
                    ' The loop does not stop at the first match, so if several rows are checked,
                    ' the last one wins. Its inner code, in column 0, is remembered.
                    For i = 0 To lstAvailableValCorr.Items.Count - 1
                        If lstAvailableValCorr.Items(i).Checked = True Then
                            .ValueCorrespondenceToRemember = lstAvailableValCorr.Items(i).Text
                        End If
                    Next
                End If
            Else
                .ValueCorrespondenceToRemember = .NullValueCorrespondenceInnerCode
            End If
        End With
    End Sub
    ''' <summary>
    ''' Works from the focused row, not from checked rows, so what fills the vertical list can
    ''' differ from what CheckToChangeDefaultOptions remembers. With no focused row, the list stays
    ''' as it was. Each choice becomes one row holding its prompt, its value and the
    ''' correspondence's inner code; a correspondence with 3 choices gives 3 rows that share one
    ''' inner code.
    ''' </summary>
    Private Sub lstNewItemVerticalValCorr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAvailableValCorr.SelectedIndexChanged
        Dim i As Integer
        Dim buffer As New clsValueCorrespondence
        Dim lvi As New ListViewItem
        Dim tmp As ListViewItem

        lvi = lstAvailableValCorr.FocusedItem

        If IsNothing(lvi) Then Exit Sub

        lstSelectedVerticalValCorr.Items.Clear()
        buffer = GetFromTheListView(lstAvailableValCorr.FocusedItem, 4)

        For i = 0 To buffer.UserPrompt.Count - 1

            tmp = New ListViewItem(buffer.UserPrompt.Item(i))
            tmp.SubItems.Add(buffer.Values.Item(i))
            tmp.SubItems.Add(buffer.InnerCode)
            lstSelectedVerticalValCorr.Items.Add(tmp)

        Next

    End Sub
    ''' <summary>
    ''' Checks that the prompt is filled and, for multiple choice, that a correspondence was
    ''' expanded into the vertical list, before the item is built.
    ''' </summary>
    Private Sub btnSubmitNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitNewItem.Click
        Dim newItem As New clsItem
        Dim position As Integer
        Dim CheckValueCorrespondenceAsWell As Boolean

        With Me

            If TextBoxIsEmpty(.txtItemPrompt) Then

                MyPopUpMessage(StringsRepository.txtPleaseFillTheBlankFields, Me.Width, Me.Height, True, -1)
                Exit Sub

            End If

            If rbtMultipleChoice.Checked = True And lstSelectedVerticalValCorr.Items.Count = 0 Then

                MyPopUpMessage(StringsRepository.txtPleaseSelectAValCorrOrDefineItemAsFreeAnswer, Me.Width, Me.Height, True, -1)
                Exit Sub

            End If

            GetItemFromSubmitForm(newItem)

            Select Case .btnSubmitNewItem.Text

                Case StringsRepository.txtModifyItem

                    CheckValueCorrespondenceAsWell = True

                    ' In modify mode, a match with another item (not the one being modified)
                    ' throws the edit away without a message. The panel is reinitialised and
                    ' nothing is saved.
                    If newItem.AlreadyExistInActiveItemList(position, CheckValueCorrespondenceAsWell) = True AndAlso .ActiveItems(position).InnerCode <> .ModifiedItemInnerCode Then

                        InitpnlNewItem()
                        Exit Sub

                    End If

                    ' Or runs both text checks even when the first already returns True; either
                    ' True result leaves the edit unsaved.
                    If _
                               .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtItemPrompt.Text, StringsRepository.txtUserPromptdd) Or _
                               .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtSolutionOfTheExercise.Text, StringsRepository.txtHintOrSolutiondd) _
                               Then

                        Exit Sub

                    End If

                    ' position is looked up again from ModifiedItemInnerCode, replacing the index
                    ' from the duplicate check. The new item takes the old item's inner code and
                    ' its slot, so the list count does not change.
                    position = .FindItemPositionInActiveListFromInnerCode(.ModifiedItemInnerCode)
                    newItem.InnerCode = .ActiveItems(position).InnerCode
                    ReplaceItemInTheActiveList(newItem, position)

                    .CanCloseApplication = False
                    .ChangeTextOfTheMainWindow()
                    .SaveEnviroment()

                Case StringsRepository.txtSubmitItem

                    CheckValueCorrespondenceAsWell = True

                    If newItem.AlreadyExistInActiveItemList(position, CheckValueCorrespondenceAsWell) = True Then

                        ' The text shown comes from sub item 3 of the lstItems row at the match
                        ' index, so it relies on lstItems rows being in ActiveItems order.
                        MyPopUpMessage(StringsRepository.txtItemExist & Me.lstItems.Items(position).SubItems(3).Text, Me.Width, Me.Height, True, -1)
                        Exit Sub

                    End If

                    If _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtItemPrompt.Text, StringsRepository.txtItemPromptdd) Or _
                    .StringIntegrityIsNotOkAndUserWishToContinueTyping(txtSolutionOfTheExercise.Text, StringsRepository.txtHintOrSolutiondd) _
                    Then

                        Exit Sub

                    End If

                    ActiveItems.Add(newItem)

                    .CanCloseApplication = False
                    .ChangeTextOfTheMainWindow()
                    .SaveEnviroment()

                Case Else

            End Select

            .RefreshItemsListView(lstItems)
            .SetCounters()

        End With

        ' The order matters: the defaults are stored first, the item panel is rebuilt with them,
        ' and then the scale panel is shown and initialised. Every failed check above exits before
        ' this point, so the item panel stays open with its text.
        CheckToChangeDefaultOptions()

        InitpnlNewItem()

        ShowCreatePanel(pnlNewScaleOrQuestionnaire)

        InitpnlNewScaleOrQuestionnaire()

    End Sub
    ''' <summary>
    ''' The formula target is set here as well, since no text box of the panel has been clicked yet.
    ''' </summary>
    Private Sub btnCreateItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateItem.Click

        ShowCreatePanel(pnlNewItem)
        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectCreateNewItem
        InitpnlNewItem()

    End Sub
#End Region

#Region "pnlNewScaleOrQuestionnaire"

    Private Sub txtNewScaleOrQuestionnaireShortName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionsScale
        PartOfTheFormThatGetFocus = 1

    End Sub
    Private Sub txtScaleOrQuestionnaireLongName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtScaleOrQuestionnaireLongName.Click

        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionsScale
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtScaleOrQuestionnaireLongName

    End Sub
    Private Sub txtScaleOrQuestionnaireDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtScaleOrQuestionnaireDescription.Click

        FormThatCallForMathematicalFormulas = FormThatAsksForAMathematicalExpression.SelectOptionsScale
        PartOfTheFormThatGetFocus = SelectedObjectOnWhichTheUserClicks.txtScaleOrQuestionnaireDescription

    End Sub
    ''' <summary>
    ''' Keeps the inner codes of the selected rows and rebuilds both lists with the other
    ''' InitItemListView setting. It then sorts ActiveItems back into the two lists by inner code.
    ''' The caption names what the next click will do. The selected list comes back in ActiveItems
    ''' order, which is the order GetScaleFromSubmitForm then reads.
    ''' </summary>
    Private Sub btnShowLessOrAllpnlNewScaleOrQuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowLessOrAllpnlNewScaleOrQuestionnaire.Click
        Dim i As ListViewItem
        Dim Item As clsItem
        Dim selectedInnerCodes As New List(Of Integer)

        For Each i In lstSelectedItemsOrScales.Items

            ' The text is converted to Integer on Add, so Contains compares numbers with
            ' Item.InnerCode.
            selectedInnerCodes.Add(i.SubItems(0).Text)

        Next

        Select Case btnShowLessOrAllpnlNewScaleOrQuestionnaire.Text

            Case StringsRepository.txtShowLess

                btnShowLessOrAllpnlNewScaleOrQuestionnaire.Text = StringsRepository.txtShowAll
                Me.InitItemListView(lstAvailableItemsOrScales, False)
                Me.InitItemListView(lstSelectedItemsOrScales, False)

                For Each Item In ActiveItems

                    If selectedInnerCodes.Contains(Item.InnerCode) Then

                        Item.PutTheItemIntoTheListView(lstSelectedItemsOrScales, -1)

                    Else

                        Item.PutTheItemIntoTheListView(lstAvailableItemsOrScales, -1)

                    End If

                Next Item

            Case StringsRepository.txtShowAll

                btnShowLessOrAllpnlNewScaleOrQuestionnaire.Text = StringsRepository.txtShowLess
                Me.InitItemListView(lstAvailableItemsOrScales, True)
                Me.InitItemListView(lstSelectedItemsOrScales, True)

                For Each Item In ActiveItems

                    If selectedInnerCodes.Contains(Item.InnerCode) Then

                        Item.PutTheItemIntoTheListView(lstSelectedItemsOrScales, -1)

                    Else

                        Item.PutTheItemIntoTheListView(lstAvailableItemsOrScales, -1)

                    End If

                Next Item

            Case Else

        End Select

    End Sub
    Private Sub lstAvailableItemsOrScales_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstAvailableItemsOrScales.ColumnClick
        ' Get the new sorting column.
        Dim new_sorting_column As ColumnHeader =
            lstAvailableItemsOrScales.Columns(e.Column)

        ' Figure out the new sorting order.
        Dim sort_order As System.Windows.Forms.SortOrder
        ' m_SortingColumn is shared with lstSelectedItemsOrScales_ColumnClick, and the sort order
        ' lives in the caption prefix. Clicking a column once gives "> Name" (ascending), the next
        ' click "< Name" (descending), and the one after that ascending again. A column of the
        ' other list counts as a new column: its old prefix is stripped and sorting starts
        ' ascending.
        If m_SortingColumn Is Nothing Then
            ' New column. Sort ascending.
            sort_order = SortOrder.Ascending
        Else
            ' See if this is the same column.
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' Same column. Switch the sort order.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = System.Windows.Forms.SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                ' New column. Sort ascending.
                sort_order = SortOrder.Ascending
            End If

            ' Remove the old sort indicator.
            m_SortingColumn.Text =
                m_SortingColumn.Text.Substring(2)
        End If

        ' Display the new sort order.
        m_SortingColumn = new_sorting_column
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lstAvailableItemsOrScales.ListViewItemSorter =
            New clsListviewSorter(e.Column, sort_order)

        ' Sort.
        lstAvailableItemsOrScales.Sort()
    End Sub
    ''' <summary>
    ''' Same logic as lstAvailableItemsOrScales_ColumnClick, applied to the selected list and
    ''' sharing its m_SortingColumn.
    ''' </summary>
    Private Sub lstSelectedItemsOrScales_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstSelectedItemsOrScales.ColumnClick
        ' Get the new sorting column.
        Dim new_sorting_column As ColumnHeader =
            lstSelectedItemsOrScales.Columns(e.Column)

        ' Figure out the new sorting order.
        Dim sort_order As System.Windows.Forms.SortOrder
        If m_SortingColumn Is Nothing Then
            ' New column. Sort ascending.
            sort_order = SortOrder.Ascending
        Else
            ' See if this is the same column.
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' Same column. Switch the sort order.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    sort_order = System.Windows.Forms.SortOrder.Descending
                Else
                    sort_order = System.Windows.Forms.SortOrder.Ascending
                End If
            Else
                ' New column. Sort ascending.
                sort_order = System.Windows.Forms.SortOrder.Ascending
            End If

            ' Remove the old sort indicator.
            m_SortingColumn.Text =
                m_SortingColumn.Text.Substring(2)
        End If

        ' Display the new sort order.
        m_SortingColumn = new_sorting_column
        If sort_order = System.Windows.Forms.SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lstSelectedItemsOrScales.ListViewItemSorter = _
            New clsListviewSorter(e.Column, sort_order)

        ' Sort.
        lstSelectedItemsOrScales.Sort()
    End Sub
    ''' <summary>
    ''' Both lists are cleared and set up with the full view. Every active item starts in the
    ''' available list, so nothing is selected.
    ''' </summary>
    Private Sub PrepareListOfAvailableModules()

        lstAvailableItemsOrScales.Clear()
        lstSelectedItemsOrScales.Clear()
        Me.InitItemListView(lstAvailableItemsOrScales, True)
        Me.InitItemListView(lstSelectedItemsOrScales, True)

        For Each item In ActiveItems

            item.PutTheItemIntoTheListView(lstAvailableItemsOrScales, -1)

        Next

    End Sub
    ''' <summary>
    ''' Appends one inner code per row of the selected list, in row order, so that order becomes the
    ''' scale's order of appearance. The codes are added to whatever ItemOrderOfAppearance already
    ''' holds. row is an Object, so the calls on it are late bound. A row whose text does not
    ''' convert shows an error box and is left out, and the loop goes on.
    ''' </summary>
    Private Sub GetScaleFromSubmitForm(ByRef Buffer As clsScale)
        Dim row As Object

        With Buffer

            .Name = txtScaleOrQuestionnaireLongName.Text
            .Description = txtScaleOrQuestionnaireDescription.Text
            .DateSubmitted = Today()

            For Each row In lstSelectedItemsOrScales.Items
                Try
                    .ItemOrderOfAppearance.Add(CInt(row.SubItems(0).Text))
                Catch ex As Exception
                    MyMessageBox(StringsRepository.txtProblemAtSubroutineGetScaleFromSubmitForm, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
                End Try
            Next

        End With

    End Sub
#End Region

End Class
