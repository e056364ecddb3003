Partial Public Class frmScaleAssistant
    Inherits Form

    Private Sub mnuModifyValueCorrespondence_Click(sender As System.Object, e As System.EventArgs) Handles mnuModifyValueCorrespondence.Click
        CloseAll("frmPopUpWindow")
        tbMainControl.SelectedTab = tbManage
        ShowManagePanel(Me.pnlModifyValueCorrespondence)
        InitpnlModifyValueCorrespondence()
    End Sub
    Private Sub mnuCreateItem_Click(sender As System.Object, e As System.EventArgs) Handles mnuCreateItem.Click
        CloseAll("frmPopUpWindow") 'Kleinei ola to PopUp window an einai anoixto. Mipws alliws allakse to cursor kai meinei stuck me to diko tou xeri sepertie screensaver!
        ShowCreatePanel(Me.pnlNewItem) 'Emfanizei to keno panel create item kai kleinei ola ta ypolipa
        InitpnlNewItem()
    End Sub
    Private Sub mnuCreateScale_Click(sender As System.Object, e As System.EventArgs) Handles mnuCreateScale.Click
        CloseAll("frmPopUpWindow") 'Kleinei ola to PopUp window an einai anoixto. Mipws alliws allakse to cursor kai meinei stuck me to diko tou xeri sepertie screensaver!

        'An den iparxei kanena item se opio8ikh periptwsh dn allazei kai mou dinei antistioxo minima
        If ItemIndex = 0 Then
            SetInfoLabelText(StringsRepository.txtNoAvailableItemsFirstCreate, True)
            Exit Sub
        End If


        ShowCreatePanel(Me.pnlNewScaleOrQuestionnaire) 'Emfanizei to keno panel create scale or questionnnaire

        InitpnlNewScaleOrQuestionnaire()
    End Sub
    Private Sub mnuCreateScale2_Click(sender As System.Object, e As System.EventArgs) Handles mnuCreateScale2.Click
        CloseAll("frmPopUpWindow") 'Kleinei ola to PopUp window an einai anoixto. Mipws alliws allakse to cursor kai meinei stuck me to diko tou xeri sepertie screensaver!
        ShowCreatePanel(Me.pnlMultipleItems) 'Emfanizei to keno panel create item kai kleinei ola ta ypolipa

        PreparepnlMultipleItems()
        InitMultipleItemDataGrid()
        DataGridCharacter = 1

    End Sub
    Private Sub lblSummary_MouseHover(sender As System.Object, e As System.EventArgs) Handles lblSummary.MouseHover
        MyPopUpMessage(StringsRepository.txtValueCorrespondences & StringsRepository.txtDoubleDots & ActiveValueCorrespondences.Count & vbNewLine & StringsRepository.txtItems & StringsRepository.txtDoubleDots & ActiveItems.Count & vbNewLine & _
                       StringsRepository.txtScales & StringsRepository.txtDoubleDots & ActiveScales.Count & vbNewLine, Me.Width, Me.Height, True, -1)
    End Sub
    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim AboutBox As New frmMyAboutBox
        Dim ExitLoop As Boolean = False
        CloseAll("frmPopUpWindow")

        AboutBox.Font = New Font(Me.Font.FontFamily, FormLetterSize, FontStyle.Regular)

        SetColorsToForm(AboutBox)

        SetColorsToTextBox(AboutBox.TextBox1)
        SetColorsToTextBox(AboutBox.TextBox2)
        SetColorsToTextBox(AboutBox.TextBox3)
        SetColorsToTextBox(AboutBox.TextBox4)
        SetColorsToTextBox(AboutBox.TextBox5)
        SetColorsToTextBox(AboutBox.TextBox6)

        SetColorsToButton(AboutBox.Button1)

        ' The title box is drawn 4 points larger than FormLetterSize, in italics.
        AboutBox.TextBox6.Font = New Font(Me.Font.FontFamily, FormLetterSize + 4, FontStyle.Italic)
        AboutBox.TextBox6.TextAlign = HorizontalAlignment.Center
        AboutBox.TextBox6.Text = StringsRepository.txtThematografosTheSecondHandOfATeacher
        AboutBox.TextBox1.Text = StringsRepository.txtAboutThematografos
        AboutBox.TextBox2.Text = StringsRepository.txtPelbebexLorvidexMathematician
        AboutBox.TextBox5.Text = StringsRepository.txtForCommentsDoNotHesitateToContactMe
        AboutBox.TextBox3.Text = StringsRepository.txtMonthAndBuildOfThematografos
        AboutBox.TextBox4.Text = StringsRepository.txtThematografosIsFreeSoftware
        AboutBox.Font = New Font(Me.Font.FontFamily, FormLetterSize, FontStyle.Regular)
        AboutBox.Show()

        ' Show is not modal. This loop keeps the handler running and pumping messages until
        ' AboutWindowIsDone becomes True elsewhere. The flag is reset first so an earlier close
        ' does not end the loop at once.
        AboutWindowIsDone = False
        While ExitLoop = False
            Application.DoEvents()
            ExitLoop = AboutWindowIsDone
        End While
    End Sub
    Private Sub lstValueCorrespondence_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstValueCorrespondence.MouseUp

        Dim lsvi As New ListViewItem
        Dim CodeForContextMenu_Code As String

        lsvi = lstValueCorrespondence.FocusedItem

        With cmsForValueCorrespondence
            ' Entry 0 (new) stays usable with nothing focused. The other entries act on the
            ' focused row, so they are enabled only when one exists.
            If IsNothing(lsvi) Then
                .Enabled = True
                .Items(0).Enabled = True
                .Items(1).Enabled = False
                .Items(2).Enabled = False
                .Items(3).Enabled = False
            Else
                .Enabled = True
                .Items(0).Enabled = True
                .Items(1).Enabled = True
                .Items(2).Enabled = True
                .Items(3).Enabled = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' The sort state lives in one field, m_SortingColumn, shared by the three list views. A header
    ''' click in one list therefore strips the marker from whichever header was sorted last, even if
    ''' it belongs to another list.
    ''' </summary>
    Private Sub lstValueCorrespondence_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstValueCorrespondence.ColumnClick
        Dim ClickedColumn As ColumnHeader = lstValueCorrespondence.Columns(e.Column)
        Dim Sort_Order As SortOrder

        ' The sort direction is stored in the header text itself. "> " means ascending and "< "
        ' means descending. The first click on any column always sorts ascending.
        If m_SortingColumn Is Nothing Then
            Sort_Order = SortOrder.Ascending
        Else
            'If Yes it Is. If it Is already sorted.
            'Instead of creating a setting property.
            'Just use Tag property or something like that to set
            'which column will have descending. You should get the idea.
            'For simplicity Of the code. I use the first character of the text.
            '> is ascending and < is descending.
            If ClickedColumn.Equals(m_SortingColumn) Then
                ' Reverse the current sort direction for this column.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    Sort_Order = SortOrder.Descending
                Else
                    Sort_Order = SortOrder.Ascending
                End If
            Else
                ' Sort a new column And forget the old.
                Sort_Order = SortOrder.Ascending
            End If
            ' Only the header that m_SortingColumn points to carries the two-character marker. It
            ' is stripped here before the marker moves on. For example, "> Name" becomes "Name",
            ' and a second click on the same column then shows "< Name".
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        ' Display the New sort order.
        m_SortingColumn = ClickedColumn

        If Sort_Order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lstValueCorrespondence.ListViewItemSorter = New clsListviewSorter(e.Column, Sort_Order)
        ' Sort.
        lstValueCorrespondence.Sort()
    End Sub
    Private Sub lstValueCorrespondence_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstValueCorrespondence.DoubleClick
        'Pernei ton kwdiko tou value correspondence kai tou dinei ton kwdiko pou pernei o elenxths
        If IsNothing(lstValueCorrespondence.FocusedItem) Then
            Exit Sub
        End If

        ' The inner code is stored before the panel is prepared, because the preparation works
        ' from this code.
        ValueCorrespondenceToModifyInnerCode = lstValueCorrespondence.FocusedItem.SubItems(0).Text

        ShowCreatePanel(Me.pnlNewValueCorrespondence)
        PrepareFormToModifyValueCorrespondence(ValueCorrespondenceToModifyInnerCode)
    End Sub
    Private Sub lstValueCorrespondence_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstValueCorrespondence.MouseClick
        Dim lsvi As New ListViewItem
        Dim PositionOfTheValueCorrespondenceToSummarize As Integer
        Dim InnerCodeOfCorrespondence As Integer

        lsvi = lstValueCorrespondence.FocusedItem
        CloseAll("frmPopUpWindow")

        If Not IsNothing(lsvi) Then
            ' The first column holds the inner code, not the row index. Sorting reorders the rows,
            ' so the entry is always looked up by code. The text is converted to Integer
            ' implicitly.
            InnerCodeOfCorrespondence = lstValueCorrespondence.FocusedItem.SubItems(0).Text
            PositionOfTheValueCorrespondenceToSummarize = FindValueCorrespondencePositionInActiveListFromInnerCode(InnerCodeOfCorrespondence)
            SetInfoLabelText(ActiveValueCorrespondences(PositionOfTheValueCorrespondenceToSummarize).ShortReportOfValueCorrespondenceActivity, True)
        End If
    End Sub
    Private Sub NewValueCorrespondenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewValueCorrespondenceToolStripMenuItem.Click
        ShowCreatePanel(Me.pnlNewValueCorrespondence)
        InitializeNewValueCorrespondenceForm()
    End Sub
    Private Sub ValueCorrespondenceSummaryToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs)
        Dim PositionOfTheValueCorrespondenceInTheList As Integer
        Dim mySummary As New clsValueCorrespondence

        If IsNothing(lstValueCorrespondence.FocusedItem) Then
            Exit Sub
        End If

        PositionOfTheValueCorrespondenceInTheList = FindValueCorrespondencePositionInActiveListFromInnerCode(lstValueCorrespondence.FocusedItem.SubItems(0).Text)
        mySummary = ActiveValueCorrespondences(PositionOfTheValueCorrespondenceInTheList)

        ShowManagePanel(Me.pnlModifyValueCorrespondence)
        InitpnlModifyValueCorrespondence()

    End Sub
    Private Sub ValueCorrespondenceRelationsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ValueCorrespondenceRelationsToolStripMenuItem.Click
        If IsNothing(lstValueCorrespondence.FocusedItem) Then
            Exit Sub
        End If

        ShowManagePanel(Me.pnlModifyValueCorrespondence)
        InitpnlModifyValueCorrespondence()
    End Sub
    Private Sub ModifyValueCorrespondenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModifyValueCorrespondenceToolStripMenuItem.Click
        lstValueCorrespondence_DoubleClick(sender, e)
    End Sub
    Private Sub DeleteValueCorrespondenceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteValueCorrespondenceToolStripMenuItem.Click

        ShowManagePanel(Me.pnlModifyValueCorrespondence)
        InitpnlModifyValueCorrespondence()
    End Sub
    Private Sub lstItems_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstItems.MouseUp
        Dim lsvi As New ListViewItem

        lsvi = lstItems.FocusedItem

        With cmsForItems
            ' As with value correspondences, only entry 0 (new) works without a focused row.
            If IsNothing(lsvi) Then
                .Enabled = True
                .Items(0).Enabled = True
                .Items(1).Enabled = False
                .Items(2).Enabled = False
                .Items(3).Enabled = False
            Else
                .Enabled = True
                .Items(0).Enabled = True
                .Items(1).Enabled = True
                .Items(2).Enabled = True
                .Items(3).Enabled = True
            End If
        End With
    End Sub
    Private Sub lstItems_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstItems.ColumnClick
        Dim ClickedColumn As ColumnHeader = lstItems.Columns(e.Column)
        Dim Sort_Order As SortOrder

        ' This uses the same marker scheme as lstValueCorrespondence_ColumnClick and the same
        ' shared m_SortingColumn field.
        If m_SortingColumn Is Nothing Then
            Sort_Order = SortOrder.Ascending
        Else
            'If Yes it Is. If it Is already sorted.
            'Instead of creating a setting property.
            'Just use Tag property or something like that to set
            'which column will have descending. You should get the idea.
            'For simplicity Of the code. I use the first character of the text.
            '> is ascending and < is descending.
            If ClickedColumn.Equals(m_SortingColumn) Then
                ' Reverse the current sort direction for this column.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    Sort_Order = SortOrder.Descending
                Else
                    Sort_Order = SortOrder.Ascending
                End If
            Else
                ' Sort a new column And forget the old.
                Sort_Order = SortOrder.Ascending
            End If
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        ' Display the New sort order.
        m_SortingColumn = ClickedColumn

        If Sort_Order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lstItems.ListViewItemSorter = New clsListviewSorter(e.Column, Sort_Order)
        ' Sort.
        lstItems.Sort()
    End Sub
    Private Sub lstItems_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstItems.DoubleClick
        lstItems_ModifyItem()
    End Sub
    Private Sub lstItems_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstItems.MouseClick
        Dim lsvi As New ListViewItem
        Dim PositionOfTheItemToSummarize As Integer
        Dim InnerCodeOfItem As Integer

        lsvi = lstItems.FocusedItem
        CloseAll("frmPopUpWindow")
        If Not IsNothing(lsvi) Then
            InnerCodeOfItem = lstItems.FocusedItem.SubItems(0).Text
            PositionOfTheItemToSummarize = FindItemPositionInActiveListFromInnerCode(InnerCodeOfItem)
            SetInfoLabelText(ActiveItems(PositionOfTheItemToSummarize).ShortReportOfItemActivity, True)
        End If
    End Sub
    Public Sub lstItems_ModifyItem()
        Dim litem As clsItem
        Dim InnerCodeOfTheItem As Integer
        Dim PositionOfTheItemInTheList As Integer
        Dim ElegxomenhFrasi As String
        Dim myItem As New clsItem
        Dim mySummary As New clsItem

        Dim MyHitTest As ListViewHitTestInfo
        MyHitTest = lstItems.HitTest(Location)
        If MyHitTest Is Nothing Then
            Exit Sub
        End If
        litem = New clsItem
        ' A failed lookup shows a message and leaves the panel untouched. The lookup fails when no
        ' row is focused or the code is not in ActiveItems.
        Try
            litem = ActiveItems(FindItemPositionInActiveListFromInnerCode(lstItems.FocusedItem.SubItems(0).Text)) 'Anakrinei to kodiko enos item me ta root enos item.
        Catch ex As Exception
            MyPopUpMessage("Πρόβλημα κατά την ανάγνωση της ερώτησης... Δοκιμάστε αργότερα ή επανεκινήστε το πρόγραμμα!", Me.Width, Me.Height, True, -1)
            Exit Sub
        End Try
        ShowCreatePanel(Me.pnlNewItem) 'Emfanizei to keno panel create Item
        InitpnlNewItem()

        ' The fields are filled after InitpnlNewItem, so this item's data overwrites whatever that
        ' initialisation set. ModifiedItemInnerCode tells the submit step which item is being
        ' changed.
        ModifiedItemInnerCode = litem.InnerCode
        txtItemPrompt.Text = litem.Prompt
        txtNewItemShortName.Text = litem.Name
        txtSolutionOfTheExercise.Text = litem.Solution
        btnSubmitNewItem.Text = StringsRepository.txtModifyItem

        ' NullValueCorrespondenceInnerCode marks a free-answer question. Such a question has no
        ' answer values, so the value list is disabled.
        If litem.ValueCorrespondence = NullValueCorrespondenceInnerCode Then
            rbtFreeAnswer.Checked = True
            lstAvailableValCorr.Enabled = False
        Else
            'The item has a ValueCorrespondence
            rbtMultipleChoice.Checked = True

            'First find the ValueCorrespondence through the item's variable ValueCorrespondence.
            Dim PositionOfValueCorrespondence As Integer
            Dim InnerCodeOfValueCorrespondence As Integer
            PositionOfValueCorrespondence = FindValueCorrespondencePositionInActiveListFromInnerCode(litem.ValueCorrespondence)
            Dim myValueCorrespondence As New clsValueCorrespondence
            myValueCorrespondence = ActiveValueCorrespondences(PositionOfValueCorrespondence)

            'Then add to the Item values a new listview item.
            Dim VCItem As ListViewItem

            Dim j As Integer
            ' UserPrompt and Values are read as parallel lists with the same index. Values needs
            ' at least as many entries as UserPrompt. The third column repeats the value
            ' correspondence's inner code on every row.
            For j = 0 To myValueCorrespondence.UserPrompt.Count - 1
                VCItem = New ListViewItem(myValueCorrespondence.UserPrompt(j))
                VCItem.SubItems.Add(myValueCorrespondence.Values(j))
                VCItem.SubItems.Add(myValueCorrespondence.InnerCode)
                lstSelectedVerticalValCorr.Items.Add(VCItem) 'Inserts the Item into the ListView object "List"
            Next
        End If
        ' The modify form is reset here to normal mode.
        IsToModifyTheItemFromfrmItemSummary = False
    End Sub
    Private Sub ΝέαΕρώτησηΆσκησηToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewItemToolStripMenuItem.Click
        ShowCreatePanel(Me.pnlNewItem)
        InitpnlNewItem()
    End Sub
    Public Sub ShowItemAbstractActivity(ByVal PositionOftheItemToSummarize As Integer)
        Dim mySummary As New clsItem
        Dim StringToBeShown As String


        mySummary = ActiveItems(PositionOftheItemToSummarize)
        ' This fills ScalesShortNameThatObtainsThisItem, which is read further down. It must run
        ' before the name list is built.
        mySummary.FindTheInstancesOfTheItemInTheActiveScalesList()

        StringToBeShown = StringsRepository.txtUserPromptdd + mySummary.Prompt
        StringToBeShown = StringToBeShown + System.Environment.NewLine
        StringToBeShown = StringToBeShown + System.Environment.NewLine

        ' Questions with a value correspondence are reported as multiple choice. Those with
        ' NullValueCorrespondenceInnerCode are reported as open answer.
        If mySummary.ValueCorrespondence = NullValueCorrespondenceInnerCode Then
            'Ara einai open answer type
            StringToBeShown = StringToBeShown + StringsRepository.txtTypeOpenAnswer
        Else
            'Dn einai open answer type. Typou multiple choice
            StringToBeShown = StringToBeShown + StringsRepository.txtTypeMultipleChoice
        End If

        StringToBeShown = StringToBeShown + System.Environment.NewLine
        StringToBeShown = StringToBeShown + System.Environment.NewLine

        'Show the scales where the item participe.
        Dim myShortName As String
        If mySummary.ScalesShortNameThatObtainsThisItem.Count = 0 Then
            StringToBeShown = StringToBeShown + StringsRepository.txtThisItemIsNotUsedInAnyScale
        Else
            StringToBeShown = StringToBeShown + StringsRepository.txtThisItemIsUsedAt
            ' Every name is followed by ", ". For example, collections A and B give "A, B, ".
            For Each myShortName In mySummary.ScalesShortNameThatObtainsThisItem
                StringToBeShown = StringToBeShown + myShortName + ", "
            Next myShortName
        End If

        CloseAll("frmPopUpWindow")
        MyPopUpMessage(StringToBeShown, MousePosition.X, MousePosition.Y, True, -1)
    End Sub
    Private Sub ΠερίληψηToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ΠερίληψηToolStripMenuItem.Click
        'Returns the PositionOftheItemToSummarize from the itemInnerCode which is the focused item
        If IsNothing(lstItems.FocusedItem) Then
            Exit Sub
        End If

        ShowItemAbstractActivity(FindItemPositionInActiveListFromInnerCode(lstItems.FocusedItem.SubItems(0).Text))
    End Sub
    Private Sub ModifyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModifyToolStripMenuItem.Click
        Dim lsvi As New ListViewItem
        lsvi = lstItems.FocusedItem
        If IsNothing(lsvi) Then
            Exit Sub
        End If

        lstItems_ModifyItem()
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        'gia na diagrapsei kapoio item prepei prwta na elexei an einai part of kapoio scale. Eite den tha erthei sto programma
        'prepei na dwthei h dynamikh na diagrapsei kai auta ta items, i an einai part of active scale na mh ginei auto kai na 
        'kakbolidwthei ston xrhsth

        Dim InnerCodeOfTheItemToDelete As Integer
        Dim lsvi As New ListViewItem
        Dim PositionOfTheItemToDelete As Integer
        Dim PositionOfTheItemInTheActiveItemList As Integer
        Dim PositionOfTheItemInTheActiveScaleList As Integer
        Dim ItemToDelete As New clsItem

        lsvi = lstItems.FocusedItem
        If IsNothing(lsvi) Then
            Exit Sub
        End If
        InnerCodeOfTheItemToDelete = lstItems.FocusedItem.SubItems(0).Text

        PositionOfTheItemToDelete = FindItemPositionInActiveListFromInnerCode(lstItems.FocusedItem.SubItems(0).Text)

        'Pf. an den iparxei to item i scale tha bgalw error ara na to kanw global list tou frmScaleAssistant.
        ItemToDelete = ActiveItems(PositionOfTheItemToDelete)

        ' Nothing is removed unless the user answers Yes. Any other answer leaves the lists and
        ' the saved data as they are.
        If MyMessageBox(ItemToDelete.ShortReportOfItemActivity & StringsRepository.txtPleaseConfirmDeletionOfTheItemWithPromptdd & ItemToDelete.Prompt & StringsRepository.txtSubmitedIn & ItemToDelete.DateSubmitted & StringsRepository.txtQuestionmark, StringsRepository.txtWarning, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1, 0, 0) = MsgBoxResult.Yes Then
            'Vres th thesh tou item stin lista item
            PositionOfTheItemInTheActiveItemList = FindItemPositionInActiveListFromInnerCode(InnerCodeOfTheItemToDelete)

            'Afairese to item apo tin lista.
            Try
                ActiveItems.RemoveAt(PositionOfTheItemInTheActiveItemList)
                ' This is reached only if RemoveAt did not throw.
                CanCloseApplication = False
            Catch ex As Exception
                MyMessageBox("Σφάλμα κατά τη διαγραφή της άσκησης/ερωτήματος!. Διαδικασία : DeleteToolStripMenuItem_Click", StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1, 0, 0)
            End Try

            'Em menoyn sta scales? Pare ta inner code tous
            Dim ScaleInnerCodeThatObtainsThisItem As Integer
            Dim ScalePositionInActiveList As Integer

            'Diagrapse to item simfwna me th mh dynamikh ideash apo ola ta scales
            Try
                ' The item's inner code is removed from each collection's ItemOrderOfAppearance,
                ' so no collection keeps pointing at a deleted question. The first failure stops
                ' the loop, and later collections are left as they were.
                For Each ScaleInnerCodeThatObtainsThisItem In ItemToDelete.ScalesInnerCodeThatObtainsThisItem
                    'Find in the ActiveScale list the scale which contains the item.
                    ScalePositionInActiveList = FindScalePositionInActiveListFromInnerCode(ScaleInnerCodeThatObtainsThisItem)
                    ActiveScales(ScalePositionInActiveList).ItemOrderOfAppearance.Remove(ItemToDelete.InnerCode)
                Next ScaleInnerCodeThatObtainsThisItem
            Catch ex As Exception
                MyMessageBox(StringsRepository.txtErrorWhileLookingForItemInnerCodeInScaleItemLists, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1, 0, 0)
            End Try

            ' Both lists are refreshed, because deleting a question changes the question list and
            ' the collection contents. The data is then saved and the counters are updated.
            RefreshItemsListView(lstItems)
            RefreshScalesListView(lstScales)
            SaveEnviroment()
            SetCounters()
        End If

    End Sub
    Private Sub lstScales_RightClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstScales.MouseUp
        Dim lsvi As New ListViewItem
        lsvi = lstScales.FocusedItem

        With cmsForScales
            ' A collection needs at least one question, so "new" is offered only while ActiveItems
            ' has entries. The remaining entries need a focused row.
            If IsNothing(lsvi) Then
                'Emfanizei mono new
                If ActiveItems.Count > 0 Then
                    .Items(0).Enabled = True
                Else
                    .Items(0).Enabled = False
                End If
                .Items(1).Enabled = False
                .Items(2).Enabled = False
                .Items(3).Enabled = False
                .Items(4).Enabled = False
            Else
                .Enabled = True
                .Items(0).Enabled = True
                .Items(1).Enabled = True
                .Items(2).Enabled = True
                .Items(3).Enabled = True
                .Items(4).Enabled = True
            End If

        End With
    End Sub
    Private Sub lstScales_ColumnClick(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstScales.ColumnClick
        Dim ClickedColumn As ColumnHeader = lstScales.Columns(e.Column)
        Dim Sort_Order As SortOrder

        ' This uses the same marker scheme as lstValueCorrespondence_ColumnClick and the same
        ' shared m_SortingColumn field.
        If m_SortingColumn Is Nothing Then
            Sort_Order = SortOrder.Ascending
        Else
            'If Yes it Is. If it Is already sorted.
            'Instead of creating a setting property.
            'Just use Tag property or something like that to set
            'which column will have descending. You should get the idea.
            'For simplicity Of the code. I use the first character of the text.
            '> is ascending and < is descending.
            If ClickedColumn.Equals(m_SortingColumn) Then
                ' Reverse the current sort direction for this column.
                If m_SortingColumn.Text.StartsWith("> ") Then
                    Sort_Order = SortOrder.Descending
                Else
                    Sort_Order = SortOrder.Ascending
                End If
            Else
                ' Sort a new column And forget the old.
                Sort_Order = SortOrder.Ascending
            End If
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If

        ' Display the New sort order.
        m_SortingColumn = ClickedColumn

        If Sort_Order = SortOrder.Ascending Then
            m_SortingColumn.Text = "> " & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If

        ' Create a comparer.
        lstScales.ListViewItemSorter = New clsListviewSorter(e.Column, Sort_Order)
        ' Sort.
        lstScales.Sort()
    End Sub
    Private Sub lstScale_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstScales.DoubleClick
        lstScales_ModifyScale()
    End Sub
    Private Sub lstScales_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lstScales.MouseClick
        Dim ScalePosition As Integer
        CloseAll("frmPopUpWindow")
        ' With no collection focused, all three export buttons are disabled.
        If IsNothing(lstScales.FocusedItem) Then
            'An den yparxei kanena epilegmeno scale tote apenergopoieitai
            btnSubmitToWriter.Enabled = False
            btnSubmitToHTML.Enabled = False
            btnSubmitToCalc.Enabled = False
            Exit Sub
        End If
        'Petyxe na vrei to epilegmeno scale
        InnerCodeOfScale = lstScales.FocusedItem.SubItems(0).Text
        ScalePosition = FindScalePositionInActiveListFromInnerCode(lstScales.FocusedItem.SubItems(0).Text)
        Dim myScale As clsScale
        myScale = ActiveScales(ScalePosition)

        btnSubmitToWriter.Enabled = True
        btnSubmitToHTML.Enabled = True
        ' Calc export is offered only when every question in the collection is multiple choice.
        ' Writer and HTML export accept any collection.
        If myScale.FindIfAllItemsAreMultipleChoices Then
            btnSubmitToCalc.Enabled = True
        Else
            btnSubmitToCalc.Enabled = False
        End If

    End Sub
    Private Sub lstScales_ModifyScale()
        Dim MyHitTest As ListViewHitTestInfo
        MyHitTest = lstScales.HitTest(Location)
        If MyHitTest Is Nothing Then
            Exit Sub
        End If
        Dim ScaleToModify As New clsScale

        ScaleToModify = GetFromTheListView(lstScales.FocusedItem, 2)
        ' ModifiedScaleInnerCode is set here. The list-based modify menu reads it later, so that
        ' menu works on the collection last opened through this method.
        ModifiedScaleInnerCode = lstScales.FocusedItem.SubItems(0).Text

        ShowCreatePanel(Me.pnlMultipleItems)
        InitMultipleItemDataGrid()
        DataGridCharacter = 1

        txtNameOfMultipleItemsScales.Text = ScaleToModify.Name
        txtMultipleItemScaleDescription.Text = ScaleToModify.Description
        btnSubmitMultipleItems.Text = StringsRepository.txtModifyScale
        ' There is one grid row per question, in ItemOrderOfAppearance order. GridRow walks
        ' those rows in step with the loop.
        dgrMultipleitems.Rows.Add(ScaleToModify.ItemOrderOfAppearance.Count)

        Dim GridRow As Integer = 0
        Dim myInnerCodeOfItem As Integer
        Dim CurrentItem As clsItem
        Dim PositionOfItem As Integer
        Dim PositionOfValueCorrespondence As Integer
        Dim myValueCorrespondence As clsValueCorrespondence
        Dim z As Integer
        Dim MultipleItemDatagridColumn As Integer

        For Each myInnerCodeOfItem In ScaleToModify.ItemOrderOfAppearance
            PositionOfItem = FindItemPositionInActiveListFromInnerCode(myInnerCodeOfItem)
            CurrentItem = ActiveItems.Item(PositionOfItem)

            ' Column 0 holds the question prompt.
            dgrMultipleitems.Item(0, GridRow).Value = CurrentItem.Prompt

            ' Free-answer questions get only their prompt. Their choice cells stay empty.
            If CurrentItem.ValueCorrespondence <> NullValueCorrespondenceInnerCode Then

                'Kanei epilegmeno value correspondence gia to sygkekrimeno item.
                PositionOfValueCorrespondence = FindValueCorrespondencePositionInActiveListFromInnerCode(CurrentItem.ValueCorrespondence)
                myValueCorrespondence = ActiveValueCorrespondences.Item(PositionOfValueCorrespondence)

                ' Choices fill pairs of columns from column 1: prompt, then value. For example,
                ' three choices use columns 1 to 6.
                MultipleItemDatagridColumn = 1
                For z = 0 To myValueCorrespondence.UserPrompt.Count - 1
                    dgrMultipleitems.Item(MultipleItemDatagridColumn, GridRow).Value = myValueCorrespondence.UserPrompt.Item(z)
                    dgrMultipleitems.Item(MultipleItemDatagridColumn + 1, GridRow).Value = myValueCorrespondence.Values.Item(z)
                    MultipleItemDatagridColumn = MultipleItemDatagridColumn + 2
                Next z

                'and leaving the empty cell empty.
            End If
            GridRow = GridRow + 1
        Next myInnerCodeOfItem

    End Sub
    Private Sub NewScaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ΝέοΘέμαToolStripMenuItem.Click
        ShowCreatePanel(Me.pnlNewScaleOrQuestionnaire)
        InitpnlNewScaleOrQuestionnaire()
    End Sub
    Private Sub SummaryToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
        Dim mytext As String
        Dim q As Point
        Dim lsvi As ListViewItem


        Dim mySummary As New clsScale
        If IsNothing(lstScales.FocusedItem) Then
            Exit Sub
        End If
        mySummary = GetFromTheListView(lstScales.FocusedItem, 2)

        q = lstScales.PointToClient(Cursor.Position)
        lsvi = lstScales.GetItemAt(q.X, q.Y)

        mytext = StringsRepository.txtScaledd + mySummary.Name
        CloseAll("frmPopUpWindow")
        MyPopUpMessage(mytext, MousePosition.X, MousePosition.Y, True, -1)

    End Sub
    Private Sub ModifyToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ModifyToolStripMenuItem1.Click
        Dim lsvi As New ListViewItem
        lsvi = lstScales.FocusedItem
        If IsNothing(lsvi) Then
            Exit Sub
        End If
        lstScales_ModifyScale()

    End Sub
    Private Sub DeleteToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        Dim lsvi As New ListViewItem
        lsvi = lstScales.FocusedItem
        If IsNothing(lsvi) Then
            Exit Sub
        End If

        Dim InnerCodeOfScaleToDelete As Integer
        Dim ScaleToDelete As New clsScale

        InnerCodeOfScaleToDelete = lstScales.FocusedItem.SubItems(0).Text
        ScaleToDelete = GetFromTheListView(lstScales.FocusedItem, 2)

        If MyMessageBox(StringsRepository.txtConfirmDeletionOfScale & ScaleToDelete.Name & StringsRepository.txtSubmitedIn & ScaleToDelete.DateSubmitted & StringsRepository.txtQuestionmark, StringsRepository.txtWarning, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1, 0, 0) = MsgBoxResult.Yes Then
            Try
                ' A failed removal shows an error. The lists are still refreshed and the counters
                ' are still updated.
                ActiveScales.RemoveAt(FindScalePositionInActiveListFromInnerCode(InnerCodeOfScaleToDelete))
                CanCloseApplication = False
                SaveEnviroment()
            Catch ex As Exception
                MyMessageBox("Σφάλμα κατά τη διαγραφή της ενότητας!. Διαδικασία : DeleteToolStripMenuItem1_Click", StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1, 0, 0)
            End Try

            RefreshItemsListView(lstItems)
            RefreshScalesListView(lstScales)
            SetCounters()
        End If
    End Sub
    Private Sub ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem.Click
        lstScales_ModifyScale()
    End Sub
    Private Sub ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem.Click
        Dim myScale As clsScale
        ' Edits the focused collection. SubmitScale reads its code back from ModifiedScaleInnerCode.
        ModifiedScaleInnerCode = lstScales.FocusedItem.SubItems(0).Text
        myScale = ActiveScales(FindScalePositionInActiveListFromInnerCode(ModifiedScaleInnerCode))

        ShowCreatePanel(Me.pnlNewScaleOrQuestionnaire)
        InitpnlNewScaleOrQuestionnaire()

        txtScaleOrQuestionnaireLongName.Text = myScale.Name
        txtScaleOrQuestionnaireDescription.Text = myScale.Description

        btnNewScaleOrQuestionnaireSubmit.Text = StringsRepository.txtModifyScale
        lstAvailableItemsOrScales.Items.Clear()

        ' Every question in ActiveItems goes into exactly one of the two lists, depending on
        ' whether the collection contains its code. Both lists follow ActiveItems order, not the
        ' collection's order of appearance.
        For Each myItem As clsItem In ActiveItems
            If myScale.ItemOrderOfAppearance.Contains(myItem.InnerCode) Then
                myItem.PutTheItemIntoTheListView(lstSelectedItemsOrScales, -1)
            Else
                myItem.PutTheItemIntoTheListView(lstAvailableItemsOrScales, -1)
            End If
        Next
    End Sub
End Class
