' Builds, fills and refreshes the form's list views for value correspondences, items and scales,
' and handles the panels that modify or delete value correspondences and the menus that open,
' save, back up and exit. Every row keeps its object's inner code in a hidden zero-width column 0,
' and the handlers read that code back to find the object in ActiveValueCorrespondences,
' ActiveItems or ActiveScales. CanCloseApplication is the shared unsaved-work flag: deleting or
' opening into loaded data clears it, an error-free save or a confirmed exit sets it, and the exit
' and closing handlers read it. Save paths collect per-module failures in
' SaveProcedureErrorReport, which each of them clears first.
Option Explicit On
Imports System.IO
Imports System.Math

Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

#Region "Refreshing Panels"
    ''' <summary>
    ''' Rebuilds the columns from scratch; Clear also removes every row, so callers must refill
    ''' afterwards. In the full view each header column is a seventh of the width, rounded to an
    ''' integer. Extra Choice/Value column pairs are then added for the largest prompt count: with a
    ''' maximum UserPrompt.Count of 4 the loop runs for 3 and 4 and adds four columns, and with 2 or
    ''' fewer it adds none. The compact view shows only columns 1 and 2.
    ''' </summary>
    Public Sub InitValueCorrespondenceListView(ByRef ListToMake As ListView, Optional ByVal ShowAll As Boolean = True)
        Dim ColumnHeaderWidth As Integer
        Dim i As Integer, MaxPrompt As Integer
        Dim Counter As Integer, AverageColumnWidth As Integer
        With ListToMake
            .Clear()
            .BackColor = ColorofTheListBackground
            If MakeOwnerDrawListView Then .OwnerDraw = True
            ' Width 0 hides this column; it holds the inner code that the handlers parse with CInt
            ' from SubItems(0).
            .Columns.Add(lstValCorColumns(0), 0, HorizontalAlignment.Center)
            If ShowAll Then
                ColumnHeaderWidth = .Width / 7
                For i = 1 To lstValCorColumns.Count - 1
                    .Columns.Add(lstValCorColumns(i), ColumnHeaderWidth, HorizontalAlignment.Center)
                Next
                MaxPrompt = 0
                For Each VC In ActiveValueCorrespondences
                    MaxPrompt = Max(MaxPrompt, VC.UserPrompt.Count)
                Next
                For Counter = 3 To MaxPrompt
                    .Columns.Add(txtChoice, ColumnHeaderWidth, HorizontalAlignment.Center)
                    .Columns.Add(txtValue, ColumnHeaderWidth, HorizontalAlignment.Center)
                Next
            Else
                AverageColumnWidth = .Width / 5
                For Counter = 1 To 2
                    ' Widths are 1 and 4 fifths of the list width, so the two columns fill it: for
                    ' a width of 500 they get 100 and 400.
                    .Columns.Add(lstValCorColumns(Counter), (3 * Counter - 2) * AverageColumnWidth, HorizontalAlignment.Center)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same layout rule as the value correspondence list, but in the full view every column after
    ''' the hidden code column is a fifth of the width, whatever the number of columns.
    ''' </summary>
    Public Sub InitItemListView(ByRef ListToMake As ListView, Optional ByVal ShowAll As Boolean = True)
        Dim AverageColumnWidth As Integer, i As Integer
        With ListToMake
            .Clear()
            .BackColor = ColorofTheListBackground
            If MakeOwnerDrawListView Then .OwnerDraw = True
            .Columns.Add(lstItemsColumns(0), 0, HorizontalAlignment.Center)
            If ShowAll Then
                AverageColumnWidth = .Width / 5
                For i = 1 To lstItemsColumns.Count - 1
                    .Columns.Add(lstItemsColumns(i), AverageColumnWidth, HorizontalAlignment.Center)
                Next
            Else
                AverageColumnWidth = .Width / 5
                For i = 1 To 2
                    .Columns.Add(lstItemsColumns(i), (3 * i - 2) * AverageColumnWidth, HorizontalAlignment.Center)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same layout rule again; in the full view each visible column is a quarter of the width, and
    ''' the compact view uses the same 1:4 split of fifths.
    ''' </summary>
    Public Sub InitScaleListView(ByRef ListToMake As ListView, Optional ByVal ShowAll As Boolean = True)
        Dim AverageColumnWidth As Integer, i As Integer
        With ListToMake
            .Clear()
            .BackColor = ColorofTheListBackground
            If MakeOwnerDrawListView Then .OwnerDraw = True
            .Columns.Add(lstScalesColumns(0), 0, HorizontalAlignment.Center)
            If ShowAll Then
                AverageColumnWidth = .Width / 4
                For i = 1 To lstScalesColumns.Count - 1
                    .Columns.Add(lstScalesColumns(i), AverageColumnWidth, HorizontalAlignment.Center)
                Next
            Else
                AverageColumnWidth = .Width / 5
                For i = 1 To 2
                    .Columns.Add(lstScalesColumns(i), (3 * i - 2) * AverageColumnWidth, HorizontalAlignment.Center)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Empties only the rows, keeping the columns, and refills all three lists from the active
    ''' collections in their current order.
    ''' </summary>
    Private Sub FillAllListView()
        lstValueCorrespondence.Items.Clear()
        For Each VC In ActiveValueCorrespondences
            VC.PutTheValueCorrespondenceIntoTheListView(lstValueCorrespondence)
        Next
        lstItems.Items.Clear()
        For Each Item In ActiveItems
            Item.PutTheItemIntoTheListView(lstItems, -1)
        Next
        lstScales.Items.Clear()
        For Each Scale As clsScale In ActiveScales
            Scale.PutTheScaleIntoTheListView(lstScales, -1)
        Next

    End Sub
    ''' <summary>
    ''' Only the value correspondence columns are rebuilt here, in the full view, before all three
    ''' lists are filled.
    ''' </summary>
    Private Sub InitpnlShowAll()
        InitValueCorrespondenceListView(lstValueCorrespondence)
        FillAllListView()
    End Sub
    ''' <summary>
    ''' Any tab change refills the lists, so they reflect edits made on other panels.
    ''' </summary>
    Private Sub tbMainControl_Selected(sender As Object, e As System.Windows.Forms.TabControlEventArgs) Handles tbMainControl.Selected
        FillAllListView()
    End Sub
    ''' <summary>
    ''' Switches the two modify lists between full and compact columns while keeping their rows. The
    ''' inner codes are captured first because rebuilding the columns clears the rows, and the rows
    ''' are then re-added by looking each code up in the active lists. The button text names the
    ''' view the next click gives, so Show less leads to the compact view and relabels the button
    ''' Show all.
    ''' </summary>
    Private Sub btnModifyValCorrShowAllorLess_Click(sender As System.Object, e As System.EventArgs) Handles btnModifyValCorrShowAllorLess.Click
        Dim lstvwTempVCSelectedInnerCodes As New List(Of Integer)
        Dim lstvwTempItemSelectedInnerCodes As New List(Of Integer)
        For Each obj In lstModifyVCValCorr.Items
            With obj
                lstvwTempVCSelectedInnerCodes.Add(CInt(.SubItems(0).Text))
            End With
        Next
        For Each obj In lstModifyVCItems.Items
            With obj
                lstvwTempItemSelectedInnerCodes.Add(CInt(.SubItems(0).Text))
            End With
        Next
        Select Case Me.btnModifyValCorrShowAllorLess.Text
            Case txtShowLess
                btnModifyValCorrShowAllorLess.Text = txtShowAll
                InitValueCorrespondenceListView(lstModifyVCValCorr, False)
                InitItemListView(lstModifyVCItems, False)
            Case txtShowAll
                btnModifyValCorrShowAllorLess.Text = txtShowLess
                InitValueCorrespondenceListView(lstModifyVCValCorr)
                InitItemListView(lstModifyVCItems)
        End Select
        For Each i In lstvwTempVCSelectedInnerCodes
            ActiveValueCorrespondences(FindValueCorrespondencePositionInActiveListFromInnerCode(i)).PutTheValueCorrespondenceIntoTheListView(lstModifyVCValCorr)
        Next
        For Each i In lstvwTempItemSelectedInnerCodes
            ActiveItems(FindItemPositionInActiveListFromInnerCode(i)).PutTheItemIntoTheListView(lstModifyVCItems, -1)
        Next

    End Sub
    ''' <summary>
    ''' Leaves the item list empty; it is filled only when a value correspondence gets selected,
    ''' through FillItemListView.
    ''' </summary>
    Private Sub InitpnlModifyValueCorrespondence()
        CloseAll("frmPopUpWindow")
        Me.lstModifyVCValCorr.Items.Clear()
        Me.lstModifyVCItems.Items.Clear()
        For Each VC In ActiveValueCorrespondences
            VC.PutTheValueCorrespondenceIntoTheListView(lstModifyVCValCorr)
        Next
    End Sub
#End Region

#Region "Refreshing Listviews"

    ''' <summary>
    ''' Sorts by the clicked column and marks its header with "&gt; " for ascending or "&lt; " for
    ''' descending. Clicking the same column again flips the order, and a new column starts
    ''' ascending. For example, a first click on Name gives "&gt; Name"; a second gives "&lt; Name";
    ''' a click on Date then restores "Name" and shows "&gt; Date". m_SortingColumn is shared with
    ''' the item list's handler, so a click in one list also strips the marker from the other list's
    ''' column.
    ''' </summary>
    Private Sub lstModifyVCValCorr_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstModifyVCValCorr.ColumnClick
        Const DirectionSymbol As String = "> "
        ' Είναι η απευθείας διεύθυνσης της στήλης στην οποία έγινε κλικ.
        Dim new_sorting_column As ColumnHeader = lstModifyVCValCorr.Columns(e.Column)
        Dim sort_order As System.Windows.Forms.SortOrder
        ' Προσδιορίζει ποια είναι τα ορίσματα της ταξινόμησης.
        If m_SortingColumn Is Nothing Then
            ' Δεν υπάρχει υφιστάμενη ταξινόμηση για τη καινούρια στήλη: Θέσε τη σε Ascending.
            sort_order = SortOrder.Ascending
        Else
            'Υπάρχει ένα υφιστάμενο sort . Ο αντίστροφος έαν δε κάνει , θα ταξινομήσει με το ίδιο
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' Αναστροφή του sort
                If m_SortingColumn.Text.StartsWith(DirectionSymbol) Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                ' Σ'αυτή τη περίπτωση έχουε διαφορετική στήλη και ξεκινάμε με Ascending sort .
                sort_order = SortOrder.Ascending
            End If
            'Αφαιρεί τα script για προετοιμασία της καινούριας στήλης.
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If
        ' Ορίζει new_sorting_column ως η καινούρια στήλη sort/ταξινομίσης
        m_SortingColumn = new_sorting_column
        ' Προσθέτει το script new_sorting_column.
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = DirectionSymbol & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If
        ' Απόδοση της Listview Sorter/Ταξινομητής της δυνατότητας να είναι λειτουργικό
        lstModifyVCValCorr.ListViewItemSorter = New clsListviewSorter(e.Column, sort_order)
        'Ταξινόμησε.
        lstModifyVCValCorr.Sort()
    End Sub
    ''' <summary>
    ''' Same sorting and header-marker logic for the item list, using the same shared
    ''' m_SortingColumn.
    ''' </summary>
    Private Sub lstModifyVCItems_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstModifyVCItems.ColumnClick
        Const DirectionSymbol As String = "> "
        ' Είναι η απευθείας διεύθυνσης της στήλης στην οποία έγινε κλικ.
        Dim new_sorting_column As ColumnHeader = Me.lstModifyVCItems.Columns(e.Column)
        Dim sort_order As System.Windows.Forms.SortOrder
        ' Προσδιορίζει ποια είναι τα ορίσματα της ταξινόμησης.
        If m_SortingColumn Is Nothing Then
            ' Δεν υπάρχει υφιστάμενη ταξινόμηση για τη καινούρια στήλη: Θέσε τη σε Ascending.
            sort_order = SortOrder.Ascending
        Else
            'Υπάρχει ένα υφιστάμενο sort . Ο αντίστροφος έαν δε κάνει , θα ταξινομήσει με το ίδιο
            If new_sorting_column.Equals(m_SortingColumn) Then
                ' Αναστροφή του sort
                If m_SortingColumn.Text.StartsWith(DirectionSymbol) Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                ' Σ'αυτή τη περίπτωση έχουε διαφορετική στήλη και ξεκινάμε με Ascending sort .
                sort_order = SortOrder.Ascending
            End If
            'Αφαιρεί τα script για προετοιμασία της καινούριας στήλης.
            m_SortingColumn.Text = m_SortingColumn.Text.Substring(2)
        End If
        ' Ορίζει new_sorting_column ως η καινούρια στήλη sort/ταξινομίσης
        m_SortingColumn = new_sorting_column
        ' Προσθέτει το script new_sorting_column.
        If sort_order = SortOrder.Ascending Then
            m_SortingColumn.Text = DirectionSymbol & m_SortingColumn.Text
        Else
            m_SortingColumn.Text = "< " & m_SortingColumn.Text
        End If
        ' Απόδοση της Listview Sorter/Ταξινομητής της δυνατότητας να είναι λειτουργικό
        lstModifyVCItems.ListViewItemSorter = New clsListviewSorter(e.Column, sort_order)
        'Ταξινόμησε.
        lstModifyVCItems.Sort()
    End Sub
    ''' <summary>
    ''' Shows the items that use the focused value correspondence, or leaves the list empty when
    ''' nothing is focused. The correspondence is found from the inner code in column 0 and is asked
    ''' to recompute which items use it. For each code in that result, every active item with a
    ''' matching InnerCode is added, so rows follow the order of the code list.
    ''' </summary>
    Private Sub FillItemListView()
        Dim ActualListViewItemInstance As New ListViewItem
        Dim ActualVCInstance As New clsValueCorrespondence
        Me.lstModifyVCItems.Items.Clear()
        ActualListViewItemInstance = lstModifyVCValCorr.FocusedItem
        If IsNothing(ActualListViewItemInstance) Then
            Exit Sub
        Else
            ActualVCInstance = ActiveValueCorrespondences(FindValueCorrespondencePositionInActiveListFromInnerCode(CInt(ActualListViewItemInstance.SubItems(0).Text)))
            ActualVCInstance.FindTheInstancesOfTheValueCorrespondenceInTheActiveItemsList()
            For Each i In ActualVCInstance.ItemsInnerCodeThatUsesThisValueCorrespodence
                For Each Item In ActiveItems
                    If Item.InnerCode = i Then
                        Item.PutTheItemIntoTheListView(lstModifyVCItems, -1)
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the dependent item list on each selection change in the value correspondence list.
    ''' </summary>
    Private Sub FillItemListView2() Handles lstModifyVCValCorr.SelectedIndexChanged
        FillItemListView()
    End Sub
    ''' <summary>
    ''' Runs on a double click and from the Modify button. The inner code is stored in
    ''' ValueCorrespondenceToModifyInnerCode before the create panel is shown and prepared with that
    ''' code, so the panel edits the existing correspondence instead of a new one.
    ''' </summary>
    Private Sub ModifyValueCorrespondence() Handles lstModifyVCValCorr.DoubleClick
        Dim ActualListViewItemInstance As New ListViewItem
        If lstModifyVCValCorr.Items.Count = 0 Then
            Exit Sub
        Else
            ActualListViewItemInstance = lstModifyVCValCorr.FocusedItem
            If IsNothing(ActualListViewItemInstance) Then
                Exit Sub
            Else
                ValueCorrespondenceToModifyInnerCode = CInt(ActualListViewItemInstance.SubItems(0).Text)
                ShowCreatePanel(Me.pnlNewValueCorrespondence)
                PrepareFormToModifyValueCorrespondence(CInt(ActualListViewItemInstance.SubItems(0).Text))
                RefreshValueCorrespondenceListView(lstModifyVCValCorr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the focused value correspondence after the user confirms a message built from its
    ''' activity report and submission date. Any other answer changes nothing. Afterwards the lists
    ''' and counters are refreshed, the work is marked unsaved, the window title is updated and the
    ''' environment is saved.
    ''' </summary>
    Private Sub btnModifyVCDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnModifyVCDelete.Click
        Dim ActualVCInstance As New clsValueCorrespondence
        If lstModifyVCValCorr.Items.Count = 0 Or IsNothing(lstModifyVCValCorr.FocusedItem) Then
            Exit Sub
        Else
            ' Takes the object itself from the row, not through its inner code, so the later
            ' Remove acts on that instance.
            ActualVCInstance = CType(GetFromTheListView(lstModifyVCValCorr.FocusedItem, 4), clsValueCorrespondence)
            If MyMessageBox(ActualVCInstance.ShortReportOfValueCorrespondenceActivity & txtAreYouSureYouWantToDeleteVCSubmittedIn & CStr(ActualVCInstance.DateSubmitted) & txtQuestionmark, txtWarning, btnOKText, btnAbortText, 1.0F, 0, 0) = MsgBoxResult.Yes Then
                ' Each item that points at the deleted code is first reset to
                ' NullValueCorrespondenceInnerCode, so no item keeps a code that no longer exists
                ' in the active list.
                For i = 0 To ActiveItems.Count - 1
                    If ActiveItems(i).ValueCorrespondence = ActualVCInstance.InnerCode Then
                        ActiveItems(i).ValueCorrespondence = NullValueCorrespondenceInnerCode
                    End If
                Next
                ActiveValueCorrespondences.Remove(ActualVCInstance)
                RefreshValueCorrespondenceListView(lstModifyVCValCorr)
                FillItemListView()
                FillAllListView()
                SetCounters()
                CanCloseApplication = False
                ChangeTextOfTheMainWindow()
                SaveEnviroment()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Leaves the modify panel and returns to the show-all panel.
    ''' </summary>
    Private Sub btnAbort_Click(sender As System.Object, e As System.EventArgs) Handles btnModifyVCAbort.Click
        ShowManagePanel(Me.pnlShowAll)
    End Sub
    ''' <summary>
    ''' Forwards to the delete handler with the same arguments.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs)
        btnModifyVCDelete_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Shares the double-click path, so both start the same modify flow.
    ''' </summary>
    Private Sub btnModifyVCModify_Click(sender As System.Object, e As System.EventArgs) Handles btnModifyVCModify.Click
        ModifyValueCorrespondence()
    End Sub


#End Region

#Region "File Controls"
    ''' <summary>
    ''' Opens a file and feeds each line, in file order, to
    ''' TranslateAndStoreInTheAppropriateFileList. The post-processing steps then run in a fixed
    ''' order: handle unreadable modules, normalize indexes against the active modules, paste into
    ''' the application, report integrity, and save the environment. Cancelling the dialog stops
    ''' after the IO counters have been reset, with no data changed.
    ''' </summary>
    Private Sub mnuOpen_Click(sender As System.Object, e As System.EventArgs) Handles mnuOpen.Click
        Dim OpenFileReader As IO.StreamReader
        Dim CurrentLine As String, Counter As Integer, NumOfNewLine As Integer
        Dim TempFileName As String
        Counter = 0
        NumOfNewLine = 0
        CloseAll("frmPopUpWindow")
        InitializeIOCounters()
        ' When the remembered folder is gone, the current directory is used and also stored as the
        ' new WorkingDirectory.
        If Not My.Computer.FileSystem.DirectoryExists(WorkingDirectory) Then
            OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory()
            WorkingDirectory = Directory.GetCurrentDirectory()
        Else
            OpenFileDialog1.InitialDirectory = WorkingDirectory
        End If
        OpenFileDialog1.Title = txtOpenLocally
        OpenFileDialog1.Filter = CStr(txtDefaultFileTypes)
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Checked before reading, so loading into empty data leaves the flag as it was, while
        ' loading into existing data marks it unsaved.
        If Not ApplicationIsEmpty() Then
            CanCloseApplication = False
        End If
        TempFileName = OpenFileDialog1.FileName
        ' Only the first opened file becomes CurrentlyOpenFile. Later opens keep that name and add
        ' the changed marker, so a later Save writes everything into the first file.
        If CurrentlyOpenFile = "" Then
            CurrentlyOpenFile = OpenFileDialog1.FileName
            Me.Text = txtDefaultLabel & " " & TempFileName
        Else
            Me.Text = txtDefaultLabel & " " & CurrentlyOpenFile & txtHasChanged
        End If
        OpenFileReader = New System.IO.StreamReader(TempFileName)
        CurrentLine = OpenFileReader.ReadLine
        Do While Not CurrentLine Is Nothing
            TranslateAndStoreInTheAppropriateFileList(CurrentLine)
            CurrentLine = OpenFileReader.ReadLine
        Loop
        OpenFileReader.Close()
        OpenFileReader.Dispose()
        ManageModulesWithPartsThatCouldNotReadSuccessfullyFromFile()
        NormalizeIndexesBetweenTheModulesFromTheFileAndTheActiveModules()
        PasteNewStuffIntoTheApplication()
        ReportIntegrityOfOpenFileProcedure(TempFileName)
        SaveEnviroment()

        SetCounters()
        Me.tbMainControl.SelectedTab = Me.tbManage
        ShowManagePanel(Me.pnlShowAll)
    End Sub
    ''' <summary>
    ''' Closes pop-ups and opens the download page through OpenWebPage.
    ''' </summary>
    Private Sub ΜετάβασηΣτηΒάσηΘεμάτωνToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToDBToolStripMenuItem.Click
        CloseAll("frmPopUpWindow")
        OpenWebPage("http://thematografos.example/download_files/download_files.htm")
    End Sub
    ''' <summary>
    ''' Writes value correspondences, then items, then scales to one file, which the writer creates
    ''' or overwrites. Each module is saved in its own Try, so a failing one only adds its inner
    ''' code to SaveProcedureErrorReport and the rest are still written. A failure to create the
    ''' writer is not caught here and reaches the caller.
    ''' </summary>
    Private Sub SaveAllDataToFile(ByVal FileName As String)
        Dim SaveFileWriter As New IO.StreamWriter(FileName)
        For Each VC In ActiveValueCorrespondences
            Try
                VC.SaveValueCorrespondentToFile(SaveFileWriter)
            Catch ex As Exception
                SaveProcedureErrorReport.Add(txtErrorWhileSavingValueCorrespondence & CStr(VC.InnerCode))
            End Try
        Next
        For Each Item In ActiveItems
            Try
                Item.SaveItemToFile(SaveFileWriter)
            Catch ex As Exception
                SaveProcedureErrorReport.Add(txtErrorWhileSavingItem & CStr(Item.InnerCode))
            End Try
        Next
        For Each Scale As clsScale In ActiveScales
            Try
                Scale.SaveScaleToFile(SaveFileWriter)
            Catch ex As Exception
                SaveProcedureErrorReport.Add(txtErrorWhileSavingScale & CStr(Scale.InnerCode))
            End Try
        Next
        SaveFileWriter.Close()
        SaveFileWriter.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the existing target file before it is overwritten; nothing happens when backups are
    ''' off or the file does not exist yet. The copy goes into WorkingDirectory, not the target's
    ''' folder.
    ''' </summary>
    Private Sub CreateBackUpCopyIfNecessary(ByVal SavedFileName As String)
        Dim BackUpFileName As String, FullBackUpFileName As String, TempFileName As String
        Dim TimeStampSuffix As String
        If Not KeepBackupFiles Then Exit Sub
        If My.Computer.FileSystem.FileExists(SavedFileName) Then
            TempFileName = Path.GetFileName(SavedFileName)
            BackUpFileName = "backup_" & TempFileName
            ' Drops the last four characters, a four-character extension: "backup_test.sca"
            ' becomes "backup_test".
            FullBackUpFileName = WorkingDirectory + "\" & Mid$(BackUpFileName, 1, Len(BackUpFileName) - 4)
            ' Each part is written without zero padding, giving names such as
            ' backup_test_D_M_Y_h_m_s.sca.
            TimeStampSuffix = "_" & Now.Day & "_" & Now.Month & "_" & Now.Year & "_" & Now.Hour & "_" & Now.Minute & "_" & Now.Second
            File.Copy(SavedFileName, FullBackUpFileName & TimeStampSuffix + ".sca")
        End If
    End Sub

    ''' <summary>
    ''' Saves to CurrentlyOpenFile, or asks for a name when none is set and stores the choice as
    ''' CurrentlyOpenFile before writing. A backup is taken first, errors are collected and shown
    ''' together in one message, and preferences also go to the registry when that option is on.
    ''' Nothing is written when CheckAvailabilityOfComponentsToSave reports nothing to save.
    ''' </summary>
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Dim FileNameToSave As String
        Dim Er As System.Exception
        Dim TempErrorString As String
        CloseAll("frmPopUpWindow")
        SaveProcedureErrorReport.Clear()
        If Not CheckAvailabilityOfComponentsToSave() Then
            SetInfoLabelText(txtThereIsNothingToSave, True)
            Exit Sub
        End If
        If CurrentlyOpenFile <> "" Then
            FileNameToSave = CurrentlyOpenFile
            Me.Text = txtDefaultLabel & " " & CurrentlyOpenFile
        Else
            With SaveFileDialog1
                If Not My.Computer.FileSystem.DirectoryExists(WorkingDirectory) Then
                    .InitialDirectory = Directory.GetCurrentDirectory()
                    WorkingDirectory = Directory.GetCurrentDirectory()
                Else
                    .InitialDirectory = WorkingDirectory
                End If
                .Title = txtSaveDialogLocally
                .Filter = CStr(txtDefaultFileTypes)
                .FilterIndex = 1
                .OverwritePrompt = True
                If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
                CurrentlyOpenFile = .FileName
                FileNameToSave = .FileName
            End With
        End If
        CreateBackUpCopyIfNecessary(FileNameToSave)
        Try
            SaveAllDataToFile(FileNameToSave)
            ' This is reached even when single modules failed, because SaveAllDataToFile catches
            ' those itself; the work counts as saved only when none failed.
            CanCloseApplication = (SaveProcedureErrorReport.Count = 0)
            ChangeTextOfTheMainWindow()
        Catch Er
            SaveProcedureErrorReport.Add(txtErrorWhileSaving)

        End Try
        If SaveProcedureErrorReport.Count > 0 Then
            ' Joins the messages with no separator between them.
            TempErrorString = ""
            For Each ErrorTextString In SaveProcedureErrorReport
                TempErrorString += ErrorTextString
            Next
            MyMessageBox(TempErrorString, txtErrorWhileSaving, btnOKText, btnAbortText, 1.0F, 0, 0)
        End If
        If SaveAlsoPreferencesWithSaveFile Then
            SaveEnviromentToRegistry()
        End If
        SetCounters()
    End Sub

    ''' <summary>
    ''' Always asks for a file name. CurrentlyOpenFile changes only after SaveAllDataToFile returns,
    ''' so after a critical failure the previous name stays. Unlike Save, this path does not check
    ''' for something to save and does not write preferences to the registry.
    ''' </summary>
    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Dim fileNameToSave As String
        CloseAll("frmPopUpWindow")
        SaveProcedureErrorReport.Clear()
        If Not My.Computer.FileSystem.DirectoryExists(WorkingDirectory) Then
            SaveFileDialog1.InitialDirectory = Directory.GetCurrentDirectory()
            WorkingDirectory = Directory.GetCurrentDirectory()
        Else
            SaveFileDialog1.InitialDirectory = WorkingDirectory
        End If
        SaveFileDialog1.Title = txtSaveAsDialogLocally
        SaveFileDialog1.Filter = CStr(txtDefaultFileTypes)
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.OverwritePrompt = True
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        fileNameToSave = SaveFileDialog1.FileName
        CreateBackUpCopyIfNecessary(fileNameToSave)
        Try
            SaveAllDataToFile(fileNameToSave)
            CurrentlyOpenFile = fileNameToSave
            CanCloseApplication = (SaveProcedureErrorReport.Count = 0)
            ChangeTextOfTheMainWindow()
            ' Modules that failed on their own are reported as Save reports them.
            If SaveProcedureErrorReport.Count > 0 Then MyMessageBox(String.Concat(SaveProcedureErrorReport), txtErrorWhileSaving, btnOKText, btnAbortText, 1.0F, 0, 0)
        Catch er As Exception
            MyMessageBox(txtCriticalErrorWhileSavingData, txtRunTimeError, btnOKText, btnAbortText, 1.0F, 0, 0)
        End Try
        SetCounters()
    End Sub

    ''' <summary>
    ''' Closes pop-ups and opens the upload page through OpenWebPage.
    ''' </summary>
    Private Sub ΥποβολήΘεμάτωνΣτηΒάσηToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubmitToDB.Click
        CloseAll("frmPopUpWindow")
        OpenWebPage("http://thematografos.example/upload_files/upload_page.html")
    End Sub
    ''' <summary>
    ''' Closes pop-ups before showing the options form.
    ''' </summary>
    Private Sub mnuOptions_Click(sender As System.Object, e As System.EventArgs) Handles mnuOptions.Click
        CloseAll("frmPopUpWindow")
        frmOptions.Show()
    End Sub
    ''' <summary>
    ''' Closes directly when nothing is unsaved. Otherwise it asks first, and Yes sets
    ''' CanCloseApplication before Close, so the closing handler does not ask a second time; any
    ''' other answer leaves the form open.
    ''' </summary>
    Private Sub mnuExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click
        CloseAll("frmPopUpWindow")
        If CanCloseApplication Then
            Me.Close()
        ElseIf MyMessageBox(txtThereAreModulesThatHasNotBeenSavedProceedToExit, txtWarning, btnOKText, btnAbortText, 1.0F, 0, 0) = MsgBoxResult.Yes Then
            CanCloseApplication = True
            Me.Close()
        Else
        End If
    End Sub
    ''' <summary>
    ''' Runs for every way of closing, including the Exit menu. With unsaved work only an explicit
    ''' No cancels the close; any other answer lets it go ahead.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseAll("frmPopUpWindow")
        If CanCloseApplication Then
            e.Cancel = False
        ElseIf MyMessageBox(txtThereAreModulesThatHasNotBeenSavedProceedToExit, txtWarning, btnOKText, btnAbortText, 1.0F, 0, 0) = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

#End Region

#Region "Create menu"
    ''' <summary>
    ''' Shows the create panel before resetting it for a new value correspondence, the same order
    ''' used when modifying.
    ''' </summary>
    Private Sub mnuCreateValueCorrespondence_Click(sender As System.Object, e As System.EventArgs) Handles mnuCreateValueCorrespondence.Click
        CloseAll("frmPopUpWindow")
        ShowCreatePanel(Me.pnlNewValueCorrespondence)
        InitializeNewValueCorrespondenceForm()
    End Sub

#End Region


End Class
