' Holds the main form's shared helpers: an undo/redo history of snapshots, lookups that turn an
' inner code or a difficulty name into a position, object or id, conversions between multi-line
' text and a one-line form that uses the txtChangeLine marker, and saving of settings to the
' registry. SaveEnviroment appends a clsHistoryItem snapshot, and SetBackwardEnviroment and
' SetForwardEnviroment move through the snapshots using the shared BackSteps counter, which counts
' how far back from the newest snapshot the form stands. GetFromTheListView reads an inner code
' from a ListView row and passes it to one of the three Find...PositionInActiveListFromInnerCode
' methods, then indexes the matching active list with the result. LoadAnswers fills answer
' prefixes according to TypeOfAnswersToAppear, which is one of the settings
' SaveEnviromentToRegistry writes.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The row count of this list, together with lstItems and the active value correspondences,
    ''' decides in CheckAvailabilityOfComponentsToSave whether there is anything to save.
    ''' </summary>
    Friend WithEvents lstScales As System.Windows.Forms.ListView
    Friend WithEvents lstItems As System.Windows.Forms.ListView
    Friend WithEvents imgGetLibreOfficeOrOpenOffice As System.Windows.Forms.ToolStripButton
    Friend WithEvents pnlMultipleItems As System.Windows.Forms.Panel
    Friend WithEvents btnAbortMultipleItems As System.Windows.Forms.Button
    Friend WithEvents btnSubmitMultipleItems As System.Windows.Forms.Button
    Friend WithEvents dgrMultipleitems As System.Windows.Forms.DataGridView
    Friend WithEvents cmsForDataGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grbNameOfMultipleItemScale As System.Windows.Forms.GroupBox
    Friend WithEvents txtNameOfMultipleItemsScales As System.Windows.Forms.RichTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents grbMultipleItemsScaleDescription As System.Windows.Forms.GroupBox
    Friend WithEvents txtMultipleItemScaleDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ΜεταβολήΣεΠλέγμαΔεδομένωνToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΜεταβολήΜεΧρήσηΚαταλόγωνToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCreateScale2 As System.Windows.Forms.ToolStripMenuItem

    'Variables

    '"Μεταβλητές"

    '"Όλες οι μεταβλητές-ρυθμίσεις επικυρώνονται από άλλο module ως default και αποθηκεύονται στο registry"

    Public WorkingDirectory As String
    '-------------------------------------

    Public TypeOfAnswersToAppear As Integer

    ''' <summary>
    ''' SaveEnviromentToRegistry writes this to the registry under the same name.
    ''' </summary>
    Public InCaseOfNotCorrectReadingThenDelete As Boolean

    'In order to keep the current open file used from exit file to remember it by getting it saved in memory.


    Public Function GetFromTheListView(ByVal ItemToRead As ListViewItem, ByVal IdTypeOfModule As Integer) As Object

        Dim tmpInnerCode As Integer
        Dim ArrayPosition As Integer

        ' The first subitem of a ListViewItem is the item's own text, and here it holds the inner
        ' code; CInt throws if that text is not a whole number.
        tmpInnerCode = CInt(ItemToRead.SubItems(0).Text)
        ' Module ids other than 2, 3 and 4 fall through the Select and return this Nothing.
        GetFromTheListView = Nothing

        Select Case IdTypeOfModule

            Case 4 'Value correspondence
                ' Each branch maps the code to a position and indexes the matching active list. A
                ' code that is not found gives position -1, so the row must belong to an object
                ' that is still in that list.
                ArrayPosition = FindValueCorrespondencePositionInActiveListFromInnerCode(tmpInnerCode)
                Return ActiveValueCorrespondences(ArrayPosition)
            Case 3 'Item
                ArrayPosition = FindItemPositionInActiveListFromInnerCode(tmpInnerCode)
                Return ActiveItems(ArrayPosition)
            Case 2 'Scale
                ArrayPosition = FindScalePositionInActiveListFromInnerCode(tmpInnerCode)
                Return ActiveScales(ArrayPosition)

        End Select

    End Function

    'Splits a string
    Public Function MySplit(ByVal TheStringToSplit As String, ByVal StringToUse As String) As List(Of String)

        MySplit = New List(Of String)

        Dim tmpPosition As Integer
        Dim tmpSringToSplit As String
        tmpSringToSplit = TheStringToSplit

        ' CompareMethod.Text makes the separator match regardless of letter case.
        tmpPosition = InStr(tmpSringToSplit, StringToUse, CompareMethod.Text)

        ' A text without the separator gives no parts.
        Do While tmpPosition <> 0

            ' Each part is the text before the separator with leading and trailing spaces removed;
            ' text after the last separator is never added.
            MySplit.Add(Trim(Mid(tmpSringToSplit, 1, tmpPosition - 1)))

            tmpSringToSplit = Mid(tmpSringToSplit, tmpPosition + Len(StringToUse) + 1)

            tmpPosition = InStr(tmpSringToSplit, StringToUse, CompareMethod.Text)

        Loop

        Return MySplit

    End Function

    'Close All open Forms with FormName.
    Sub CloseAll(ByVal FormName As String)

        Dim i As Integer
        Dim tmpForm As Form
        Dim tmpListOfOpenFormsIndexToClose As List(Of Integer)
        Dim tmpFormName As String

        tmpFormName = UCase(FormName)

        tmpListOfOpenFormsIndexToClose = New List(Of Integer)

        ' i starts at 0, so it tracks each form's index in OpenForms. Both names are compared in
        ' upper case, which makes the match case-insensitive.
        For Each tmpForm In My.Application.OpenForms

            If UCase(tmpForm.Name) = tmpFormName Then tmpListOfOpenFormsIndexToClose.Add(i)

            i = i + 1

        Next

        ' Closing a form removes it from OpenForms and shifts the later indexes down, so the
        ' collected indexes are closed from the highest to the lowest. Closing inside the For Each
        ' above would change the collection while it is being enumerated.
        For i = tmpListOfOpenFormsIndexToClose.Count - 1 To 0 Step -1

            My.Application.OpenForms.Item(tmpListOfOpenFormsIndexToClose(i)).Close()

        Next

    End Sub

    'Saves the current enviroment in the history of changes
    Public Sub SaveEnviroment()

        Dim tmpExistingHistory As clsHistoryItem
        Dim tmpHistoryOfChangesUpToMaximumBackSteps As List(Of clsHistoryItem)
        Dim tmpLastChange As clsHistoryItem

        Dim i As Integer

        tmpLastChange = New clsHistoryItem

        ' The new snapshot is filled by GetEnviroment; SetBackwardEnviroment and
        ' SetForwardEnviroment later restore one with SetEnviroment.
        tmpLastChange.GetEnviroment()

        ' BackSteps is the number of snapshots the user has stepped back. A value of 0 means the
        ' newest snapshot is current, so the new one simply goes on the end.
        If BackSteps = 0 Then
            'Addnew
            HistoryOfChanges.Add(tmpLastChange)
        Else

            tmpHistoryOfChangesUpToMaximumBackSteps = New List(Of clsHistoryItem)

            ' Otherwise the undone snapshots are dropped before the new one is added, which ends
            ' any redo. Example: with 5 snapshots and BackSteps = 2, indexes 0 to 2 are kept, 3
            ' and 4 are discarded, the new snapshot becomes index 3, and BackSteps goes back to 0.
            For i = 0 To HistoryOfChanges.Count - BackSteps - 1

                tmpHistoryOfChangesUpToMaximumBackSteps.Add(HistoryOfChanges(i))

            Next

            tmpHistoryOfChangesUpToMaximumBackSteps.Add(tmpLastChange)

            ' The list is cleared and refilled in place, so the same HistoryOfChanges object stays
            ' in use.
            HistoryOfChanges.Clear()

            For Each tmpExistingHistory In tmpHistoryOfChangesUpToMaximumBackSteps

                HistoryOfChanges.Add(tmpExistingHistory)

            Next

            BackSteps = 0

        End If

        ' At most one oldest snapshot is removed per call, and only when the count reaches exactly
        ' MaxHistoryMemory + 2. This keeps the list at MaxHistoryMemory + 1 entries: the newest
        ' snapshot plus MaxHistoryMemory steps back.
        If HistoryOfChanges.Count = MaxHistoryMemory + 2 Then HistoryOfChanges.RemoveAt(0)

    End Sub

    Public Sub SetBackwardEnviroment()
        ' Undo raises the step count first, then restores the snapshot that many places before the
        ' newest. Example: with 4 snapshots and BackSteps 0, BackSteps becomes 1 and index 2 is
        ' restored. BackSteps must be below Count - 1 before the call, or the index drops below 0.
        BackSteps = BackSteps + 1
        HistoryOfChanges(HistoryOfChanges.Count - 1 - BackSteps).SetEnviroment()
        SetCounters()
    End Sub

    Public Sub SetForwardEnviroment()
        ' Redo mirrors undo. Example: with 4 snapshots and BackSteps 1, BackSteps becomes 0 and
        ' index 3, the newest, is restored. Calling it at BackSteps 0 would index past the end.
        BackSteps = BackSteps - 1
        HistoryOfChanges(HistoryOfChanges.Count - 1 - BackSteps).SetEnviroment()
        SetCounters()
    End Sub

    'Manages FolderBrowserDialog and the root folder.
    Public Sub ChangeWorkingDirectory()

        Dim tmpFolderBrowserDialog As New FolderBrowserDialog

        With tmpFolderBrowserDialog
            .RootFolder = System.Environment.SpecialFolder.Desktop
            ' The dialog opens at the current WorkingDirectory, with the Desktop as its root.
            .SelectedPath = WorkingDirectory
            .Description = StringsRepository.txtChooceWorkingDirectory

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only the options form's text box receives the chosen path; WorkingDirectory
                ' itself is not changed here. Cancel leaves the text box as it was.
                frmOptions.txtWorkingDirectory.Text = .SelectedPath
            End If
        End With

    End Sub

    'Store data(enviroment) into registry
    Public Sub SaveEnviromentToRegistry()

        Try

            ' Registry.SetValue creates the ScaleAssistant key under HKEY_CURRENT_USER if it does
            ' not exist. The answer style is stored under the name KindOfQuestionChoice, not under
            ' its variable's name.
            With My.Computer.Registry
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "MaxHistoryMemory", MaxHistoryMemory)
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "LetterSize", LetterSize)
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "WorkingDirectory", WorkingDirectory)
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "KeepBackupFiles", KeepBackupFiles)
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "InCaseOfNotCorrectReadingThenDelete", InCaseOfNotCorrectReadingThenDelete)
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "ShowPopUpWindows", Int(UserWishToSeeMessagesAtPopUpWindow))
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "KindOfQuestionChoice", TypeOfAnswersToAppear)
                .SetValue("HKEY_CURRENT_USER\Software\ScaleAssistant\", "SaveAlsoPreferencesWithSaveFile", SaveAlsoPreferencesWithSaveFile)
            End With

        Catch

            ' A failure on any SetValue, such as missing rights, shows one message box, and the
            ' values after the failing one are not written.
            MyMessageBox(StringsRepository.txtCannotReadRegistryPleaseCheckRights, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1, 0, 0)

        Finally

            ' Closes the CurrentUser key whether or not the writes succeeded.
            My.Computer.Registry.CurrentUser.Close()

        End Try

    End Sub

    'Change text at the label of the main form by adding or removing a star in the text.
    Public Sub ChangeTextOfTheMainWindow()

        'If the current enviroment is saved then exists in memory logic is true.
        Dim CurrentlySaved As Boolean = True

        ' CanCloseApplication False means there are unsaved changes, so the title gets the changed
        ' marker after the file name. The second case label is the local True, so a saved state
        ' shows only the default label and the file name.
        Select Case CanCloseApplication

            Case False
                Me.Text = StringsRepository.txtDefaultLabel & " " & CurrentlyOpenFile & StringsRepository.txtHasChanged
            Case CurrentlySaved
                Me.Text = StringsRepository.txtDefaultLabel & " " & CurrentlyOpenFile

        End Select

    End Sub

    'Check availability of components to save compares counters with null.
    Private Function CheckAvailabilityOfComponentsToSave() As Boolean

        ' Returns False only when all three are empty. Value correspondences are counted in the
        ' active list, while items and scales are counted by the rows shown in their ListViews.
        If ActiveValueCorrespondences.Count = 0 And lstItems.Items.Count = 0 And lstScales.Items.Count = 0 Then

            Return False

        End If

        Return True

    End Function


    'Return Difficulty name as stored in DifficultiesIDS from DifficultiestIDStored 
    Public Function GetStrDifficultyFromId(ByVal IdDifficulty As Integer) As String

        Dim tmpKeyValuePair As KeyValuePair(Of String, Integer)
        Dim KeyFound As Boolean = False

        GetStrDifficultyFromId = StringsRepository.txtNoExist

        ' Every pair is checked with no early exit, so if several names share the id, the last one
        ' in Difficulties order wins. With no match, the result stays txtNoExist.
        For Each tmpKeyValuePair In Difficulties

            If tmpKeyValuePair.Value = IdDifficulty Then

                GetStrDifficultyFromId = tmpKeyValuePair.Key
                KeyFound = True

            End If

        Next

        ' This check runs after the search, so id 0 is reported as no choice even when
        ' Difficulties contains a pair with value 0.
        If IdDifficulty = 0 Then

            GetStrDifficultyFromId = StringsRepository.txtNoChoiceForDifficulty

        End If

    End Function


    'Returns the Id of a Value Correspondence Difficulty as stored in DifficultiesIDS from DifficultiestIDStored 
    Public Function GetIdDifficultyFromStr(ByVal StrDiff As String) As Integer

        Dim tmpDifficultyName As String
        Dim tmpList As List(Of String)

        tmpList = New List(Of String)(Difficulties.Keys)

        GetIdDifficultyFromStr = -1

        For Each tmpDifficultyName In tmpList

            ' A name equal to StrDiff gives its mapped id; any other input leaves the result at
            ' -1.
            If tmpDifficultyName = StrDiff Then GetIdDifficultyFromStr = Difficulties(tmpDifficultyName)

        Next

    End Function

    ''' <summary>
    ''' The code is passed as Object and compared with late binding against each InnerCode. The
    ''' first match returns the count of its UserPrompt collection, and no match returns 0.
    ''' </summary>
    Public Function GetCountFromVCInnerCode(ByVal VCInnerCode As Object) As Integer
        GetCountFromVCInnerCode = 0

        For i = 0 To ActiveValueCorrespondences.Count - 1
            If ActiveValueCorrespondences(i).InnerCode = VCInnerCode Then Return ActiveValueCorrespondences(i).UserPrompt.Count
        Next


    End Function

    Public Function MultiLineStringToOneLine(ByVal MultiLineString As String) As String
        MultiLineStringToOneLine = ""

        Dim Location As Integer = MultiLineString.IndexOf(ControlChars.Lf)

        ' A string without an Lf is returned whole, which also ends the recursion below.
        If Location = -1 Then
            Return MultiLineString
        End If

        Dim tmpString1 As String
        Dim tmpString2 As String

        ' IndexOf is 0-based while Mid is 1-based, so Location characters come before the Lf. The
        ' RichTextBoxes end a line with a bare Lf; a Cr before it (Cr+Lf) goes with it. For "ab" &
        ' vbLf & "cd", Lf is at 2, so the parts are "ab" and "cd".
        tmpString1 = Mid(MultiLineString, 1, Location)
        If tmpString1.EndsWith(ControlChars.Cr) Then tmpString1 = Mid(tmpString1, 1, Location - 1)
        tmpString2 = Mid(MultiLineString, Location + 2)

        ' The rest after the Lf is converted recursively, so each line break becomes one
        ' txtChangeLine marker and the call depth grows by one per line.
        MultiLineStringToOneLine = tmpString1 & txtChangeLine & MultiLineStringToOneLine(tmpString2)

    End Function

    ''' <summary>
    ''' OneLineString is ByRef, so the caller's variable ends up holding the converted multi-line
    ''' text as well as the return value.
    ''' </summary>
    Public Function OneLineStringToMultipleLine(ByRef OneLineString As String) As String
        Dim Location As Integer
        ' The marker is found without regard to letter case, and the recursion ends when none
        ' remains.
        Location = InStr(OneLineString, txtChangeLine, CompareMethod.Text)
        If Location = 0 Then
            Return OneLineString
        End If

        Dim tmpString1 As String
        Dim tmpString2 As String

        ' The marker's first character (a space) is not part of the text.
        tmpString1 = Mid(OneLineString, 1, Location - 1)

        ' The second part starts 8 characters after the marker's first position and runs to the
        ' end. For a 20-character string with the marker at 5, this is Mid from 13 for 8
        ' characters, that is, characters 13 to 20.
        tmpString2 = Mid(OneLineString, Location + 8, Len(OneLineString) - Location - 8 + 1)
        OneLineString = tmpString1 & vbLf & tmpString2

        ' Each call replaces only the first marker, so the recursion continues until no marker is
        ' left.
        Return OneLineStringToMultipleLine(OneLineString)
    End Function

    'Return Value Correspondence position in active list from its Inner Code
    Public Function FindValueCorrespondencePositionInActiveListFromInnerCode(ByVal InnerCodeToFind As Integer) As Integer

        Dim i As Integer

        FindValueCorrespondencePositionInActiveListFromInnerCode = -1

        ' A linear scan returns the first position whose InnerCode matches, or -1 when none does;
        ' GetFromTheListView uses this to turn a row into an object.
        For i = 0 To ActiveValueCorrespondences.Count - 1

            If ActiveValueCorrespondences(i).InnerCode = InnerCodeToFind Then Return i

        Next

    End Function


    'Return Item position in active list from its Inner Code
    Public Function FindItemPositionInActiveListFromInnerCode(ByVal InnerCodeToFind As Integer) As Integer

        Dim i As Integer

        FindItemPositionInActiveListFromInnerCode = -1

        ' The same first-match scan, over ActiveItems; -1 means no item has that code.
        For i = 0 To ActiveItems.Count - 1

            If ActiveItems(i).InnerCode = InnerCodeToFind Then Return i

        Next

    End Function

    'Return Scale position in active list from its Inner Code
    Public Function FindScalePositionInActiveListFromInnerCode(ByVal InnerCodeToFind As Integer) As Integer

        Dim i As Integer

        FindScalePositionInActiveListFromInnerCode = -1

        ' The same first-match scan, over ActiveScales; -1 means no scale has that code.
        For i = 0 To ActiveScales.Count - 1

            If ActiveScales(i).InnerCode = InnerCodeToFind Then Return i

        Next

    End Function


    'Prepare answers to appear.
    Public Sub LoadAnswers(ByRef Answer As String())

        ' Answer must have at least 11 entries. Any type not
        ' listed here leaves the array unchanged.
        Select Case TypeOfAnswersToAppear

            Case 6

                'This is the spaceNumerals type option therefore is spaces.
                Answer(0) = " "
                Answer(1) = " "
                Answer(2) = " "
                Answer(3) = " "
                Answer(4) = " "
                Answer(5) = " "
                Answer(6) = " "
                Answer(7) = " "
                Answer(8) = " "
                Answer(9) = " "
                ' Index 10 is the eleventh answer in every style.
                Answer(10) = " "

            Case 1 'Greek capital letters

                ' Each label ends with a space, so the answer text can follow it directly.
                Answer(0) = "Α. "
                Answer(1) = "Β. "
                Answer(2) = "Γ. "
                Answer(3) = "Δ. "
                Answer(4) = "Ε. "
                Answer(5) = "Ζ. "
                Answer(6) = "Η. "
                Answer(7) = "Θ. "
                Answer(8) = "Ι. "
                Answer(9) = "Κ. "
                Answer(10) = "Λ. "

            Case 8 'Latin capital letters

                Answer(0) = "A. "
                Answer(1) = "B. "
                Answer(2) = "C. "
                Answer(3) = "D. "
                Answer(4) = "E. "
                Answer(5) = "F. "
                Answer(6) = "G. "
                Answer(7) = "H. "
                Answer(8) = "I. "
                Answer(9) = "J. "
                Answer(10) = "K. "

            ' The cases are not in numeric order. The style a number selects is fixed only by
            ' these labels, and the same number is what the registry keeps as
            ' KindOfQuestionChoice.
            Case 2 'Lower case Roman numerals

                Answer(0) = "i. "
                Answer(1) = "ii. "
                Answer(2) = "iii. "
                Answer(3) = "iv. "
                Answer(4) = "v. "
                Answer(5) = "vi. "
                Answer(6) = "vii. "
                Answer(7) = "viii. "
                Answer(8) = "ix. "
                Answer(9) = "x. "
                Answer(10) = "xi. "

            Case 3 'Numbers with bracket

                Answer(0) = "1) "
                Answer(1) = "2) "
                Answer(2) = "3) "
                Answer(3) = "4) "
                Answer(4) = "5) "
                Answer(5) = "6) "
                Answer(6) = "7) "
                Answer(7) = "8) "
                Answer(8) = "9) "
                Answer(9) = "10) "
                Answer(10) = "11) "

            Case 4 'Numbers with dot

                Answer(0) = "1. "
                Answer(1) = "2. "
                Answer(2) = "3. "
                Answer(3) = "4. "
                Answer(4) = "5. "
                Answer(5) = "6. "
                Answer(6) = "7. "
                Answer(7) = "8. "
                Answer(8) = "9. "
                Answer(9) = "10. "
                Answer(10) = "11. "

        End Select

    End Sub

End Class
