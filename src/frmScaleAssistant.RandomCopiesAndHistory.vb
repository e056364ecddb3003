' Makes randomly ordered copies of a questionnaire as new office Writer documents, closes pop-up
' windows on clicks across the form, and defines clsHistoryItem, which saves and restores the
' form's working lists and indices. The copy button opens frmRandomCopy, waits for its shared flag
' RandomCopyIsDone, and reads the count from RandomCopyNumber. It then shuffles
' ItemOrderOfAppearance once per copy with the shared myrandom, and only after all the shuffles
' writes one document per order. clsHistoryItem reads and writes the form's
' ActiveValueCorrespondences, ActiveItems and ActiveScales lists and its HistoryPosition counter.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    'Values for situations.

    'Διαδικασίες για την "Δημιουργία Τυχαίων Αντιγράφων Εξέτασης/Ερωτηματολογίου".
    ' One generator for every draw: a new one per draw, seeded by the clock, repeats its numbers
    ' within one tick, and the copies are all made at once.
    Private myrandom As New Random
    ''' <summary>
    ''' Builds a shuffled copy by drawing a random index into a shrinking working list, moving that
    ''' value to the result and removing it. For example, [3,7,9] with draws 1, 0, 0 gives 7, then
    ''' 3, then 9, so the result is [7,3,9]. With distinct values every draw is accepted at once, so
    ''' each pass adds exactly one value.
    ''' </summary>
    Private Function CreateRandomCopyOfTheList(ByVal OriginalList As List(Of Integer)) As List(Of Integer)
        Dim RandomList As New List(Of Integer)
        Dim TemporaryList As New List(Of Integer)
        ' Works on a copy so the caller's list keeps its order.
        TemporaryList = New List(Of Integer)(OriginalList)
        For i = 0 To OriginalList.Count - 1
            Dim ValueAdded As Boolean
            Dim y As Integer
            ValueAdded = False
            Do
                ' The upper bound is exclusive, so y always lands on an existing entry of
                ' TemporaryList.
                y = myrandom.Next(0, TemporaryList.Count)
                Diagnostics.Debug.Print("RandomNumber = " & CStr(y))
                If RandomList.Contains(TemporaryList.Item(y)) Then
                Else
                    RandomList.Add(TemporaryList.Item(y))
                    Diagnostics.Debug.Print("topotheto : " & CStr(TemporaryList.Item(y)))
                    ValueAdded = True
                    TemporaryList.RemoveAt(y)
                End If
            Loop Until ValueAdded = True
        Next
        Diagnostics.Debug.Print("teliose")
        Return RandomList
    End Function
    ''' <summary>
    ''' Opens a blank Writer document and writes a header with the creation time and Rank. For each
    ''' inner code in the given order, it then writes the item's number and prompt, its labelled
    ''' answer options and a spacer line.
    ''' </summary>
    Private Sub MakeRandomWriterDocumentFromQuestionnaire(ByVal BufferQuestionnaire As clsScale, ByVal Rank As Integer, ByVal RandomItemInnerCodes As List(Of Integer))
        Dim oDoc As Object = New Object
        Dim oText As Object = New Object
        Dim oCursor As Object = New Object
        Dim AnswerLabels() As String
        Dim oCoreReflection As Object = New Object
        Dim oServiceManager As Object = New Object
        Dim Name As String = ""
        Dim NewLine As String = ""
        ' Gives twelve label slots, indices 0 to 11, which are indexed by answer position below.
        ReDim AnswerLabels(11)
        Call LoadAnswers(AnswerLabels)
        oServiceManager = CreateObject("com.sun.star.ServiceManager")

        oCoreReflection = oServiceManager.createInstance("com.sun.star.reflection.CoreReflection")
        oDoc = OOoTools.StarDesktop.loadComponentFromURL( _
                  "private:factory/swriter", "_blank", 0, OOoTools.dummyArray())

        oText = oDoc.Text
        oCursor = oText.createTextCursor()
        Call PrintLineToFile(StringsRepository.txtCreatedByThematografos & CStr(Now()), ChangeLine, oCoreReflection, oDoc, oText, oCursor, OOoTools.dummyArray(), 100, Me.Left)
        ' Rank is the zero-based loop counter from the caller, so the first copy is headed with 0.
        oText.insertString(oCursor, StringsRepository.txtQuestionnaireIndexdd & CStr(Rank), True)

        Dim ii As Integer
        For ii = 0 To RandomItemInnerCodes.Count - 1
            Dim Item As New clsItem
            Dim JJ As Integer
            ' RandomItemInnerCodes holds inner codes, not list positions; this turns each into an
            ' index in ActiveItems.
            Item = ActiveItems(FindItemPositionInActiveListFromInnerCode(RandomItemInnerCodes.Item(ii)))
            ' Name and NewLine are empty here, so the line is the one-based number joined directly
            ' to the prompt, e.g. "1" then the prompt text.
            Call PrintLineToFile(Name & (ii + 1) & NewLine & Item.Prompt, ChangeLine, oCoreReflection, oDoc, oText, oCursor, OOoTools.dummyArray, 100, Me.Left)
            ' An item without answer options has only its prompt printed.
            If Item.ValueCorrespondence = NullValueCorrespondenceInnerCode Then
            Else
                Dim ValCorr As New clsValueCorrespondence
                ' The item stores only the inner code of its answer set, so the code is looked up
                ' again to find the set in the active list.
                ValCorr = ActiveValueCorrespondences.Item(FindValueCorrespondencePositionInActiveListFromInnerCode(Item.ValueCorrespondence))
                For JJ = 0 To ValCorr.UserPrompt.Count - 1
                    ' Label JJ pairs with option JJ, so the first option gets AnswerLabels(0).
                    Call PrintLineToFile(AnswerLabels(JJ) & ValCorr.UserPrompt.Item(JJ), DoNotChangeLine, oCoreReflection, oDoc, oText, oCursor, OOoTools.dummyArray, 100, Me.Left)
                Next
            End If
            Call PrintLineToFile(" ", ChangeLine, oCoreReflection, oDoc, oText, oCursor, OOoTools.dummyArray, 100, Me.Left)
        Next
        ' In the office API, control character 0 is a paragraph break, which closes the last line
        ' written.
        oText.insertControlCharacter(oCursor, 0, False)
    End Sub
    Private Sub ΕξετάσειςΜεΤυχαίαΣειράToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRandomCopy.Click
        ' Nothing is focused in the scale list, so there is no questionnaire to copy.
        If IsNothing(lstScales.FocusedItem) Then Exit Sub
        Dim SelectedScaleInnerCode As Integer
        Dim QuestionnairePosition As Integer
        Dim BufferQuestionnaire As clsScale
        ' The first column of the row holds the scale's inner code as text.
        SelectedScaleInnerCode = CType(lstScales.FocusedItem.SubItems(0).Text, Integer)
        BufferQuestionnaire = ActiveScales(FindScalePositionInActiveListFromInnerCode(SelectedScaleInnerCode))
        Dim RandomnessMatrix() As List(Of Integer)
        Dim KK As Integer
        frmRandomCopy.Show()
        Dim R As Boolean
        R = False
        ' Keeps the interface responsive with DoEvents while polling the shared flag, so this
        ' handler does not return until the flag turns True.
        Do
            Application.DoEvents()
            R = RandomCopyIsDone
        Loop Until (R = True)
        ' Clears the flag so that the next click waits again.
        RandomCopyIsDone = False
        ' A zero or negative count produces no documents.
        If RandomCopyNumber <= 0 Then
        Else
            Dim ListSize As Integer
            ListSize = BufferQuestionnaire.ItemOrderOfAppearance.Count
            ' ReDim takes the upper bound, so a count of 3 gives slots 0 to 3, and only 0 to 2 are
            ' filled.
            ReDim RandomnessMatrix(RandomCopyNumber)
            For QuestionnairePosition = 0 To RandomCopyNumber - 1
                RandomnessMatrix(QuestionnairePosition) = CreateRandomCopyOfTheList(BufferQuestionnaire.ItemOrderOfAppearance)
            Next
            For KK = 0 To (RandomCopyNumber - 1)
                Call MakeRandomWriterDocumentFromQuestionnaire(BufferQuestionnaire, KK, RandomnessMatrix(KK))
            Next
        End If
        ' Resets the count so that a later run starts from zero.
        RandomCopyNumber = 0
    End Sub
    Private Sub frmScaleAssistant_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Call CloseAll("frmPopUpWindow")
    End Sub
    Private Sub frmScaleAssistant_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Call CloseAll("frmPopUpWindow")
    End Sub
    Private Sub lblInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblInformation.Click
        frmLogWindow.Show()
    End Sub
    ''' <summary>
    ''' Clicks on any of these panels, tabs, buttons, lists or grid cells close an open pop-up
    ''' window.
    ''' </summary>
    Private Sub ClosePopUpWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, _
            tbManage.Click, pnlShowAll.Click, tbCreate.Click, btnInsertFromSheet.Click, btnCreateScale.Click, _
            btnCreateValueCorrespondence.Click, pnlNewValueCorrespondence.Click, btnAbortNewValueCorrespondence.Click, _
            pnlNewScaleOrQuestionnaire.Click, btnDown.Click, btnGoToSelected.Click, lstAvailableItemsOrScales.Click, _
            pnlNewItem.Click, btnAbortNewItem.Click, lstAvailableValCorr.Click, btnCreateItem.Click, tbMainControl.Click, _
            pnlMultipleItems.Click, btnAbortMultipleItems.Click, dgrMultipleitems.CellMouseClick, dgrMultipleitems.CellClick
        Call ClosePopUpWindow()
    End Sub
End Class
''' <summary>
''' Holds a snapshot of the form's working state, which GetEnviroment fills and SetEnviroment writes
''' back.
''' </summary>
Public Class clsHistoryItem
    ''' <summary>
    ''' These lists are new, but their entries are the same objects the form holds, so later edits
    ''' made inside those objects also show up in the snapshot.
    ''' </summary>
    Private BackUpValueCorrespondences As New List(Of clsValueCorrespondence)
    Private BackUpItems As New List(Of clsItem)
    Private BackUpScales As New List(Of clsScale)
    Private BackUpCurrentlyOpenFile As String
    Private BackUpQuestionnaireIndex As Integer
    Private BackupScaleIndex As Integer
    Private BackupItemIndex As Integer
    Private BackupValCorrIndex As Integer
    Private BackupUserIndex As Integer
    Private BackupText As String
    Private BackupCanCloseApplication As Boolean
    ''' <summary>
    ''' The form's HistoryPosition value at the moment of capture.
    ''' </summary>
    Public Position As Integer

    Public Sub GetEnviroment()
        With frmScaleAssistant
            Dim ValueCorrespondence As clsValueCorrespondence
            Dim Item As clsItem
            Dim Scale As clsScale
            For Each ValueCorrespondence In .ActiveValueCorrespondences
                BackUpValueCorrespondences.Add(ValueCorrespondence)
            Next
            For Each Item In .ActiveItems
                BackUpItems.Add(Item)
            Next
            For Each Scale In .ActiveScales
                BackUpScales.Add(Scale)
            Next
            BackUpCurrentlyOpenFile = .CurrentlyOpenFile
            BackupScaleIndex = .ScaleIndex
            BackupItemIndex = .ItemIndex
            BackupValCorrIndex = .ValCorrIndex
            BackupText = .Text
            BackupCanCloseApplication = .CanCloseApplication
            Position = .HistoryPosition
            ' Each capture advances the form's counter by one, so successive snapshots get
            ' consecutive Position values.
            .HistoryPosition = .HistoryPosition + 1
        End With

    End Sub
    Public Sub SetEnviroment()
        With frmScaleAssistant
            ' Clears and refills the form's existing lists instead of replacing them, so other
            ' holders of those list references see the restored contents.
            .ActiveValueCorrespondences.Clear()
            Dim ValueCorrespondence As clsValueCorrespondence
            Dim Item As clsItem
            Dim Scale As clsScale
            For Each ValueCorrespondence In BackUpValueCorrespondences
                .ActiveValueCorrespondences.Add(ValueCorrespondence)
            Next
            .ActiveItems.Clear()
            For Each Item In BackUpItems
                .ActiveItems.Add(Item)
            Next
            .ActiveScales.Clear()
            For Each Scale In BackUpScales
                .ActiveScales.Add(Scale)
            Next
            .CurrentlyOpenFile = BackUpCurrentlyOpenFile
            .ScaleIndex = BackupScaleIndex
            .ItemIndex = BackupItemIndex
            .ValCorrIndex = BackupValCorrIndex
            .Text = BackupText
            .CanCloseApplication = BackupCanCloseApplication
            ' Refreshes all three list views after the restore so the display matches the restored
            ' data.
            .RefreshValueCorrespondenceListView(.lstValueCorrespondence)
            .RefreshItemsListView(.lstItems)
            .RefreshScalesListView(.lstScales)
        End With
    End Sub
End Class
