Imports System.Runtime.InteropServices

Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    Public ModifiedScaleInnerCode As Integer

    Public FormThatCallForMathematicalFormulas As Integer
    Public PartOfTheFormThatGetFocus As Integer

    Public Const IdMultipleItemsName As Integer = 21
    Public Const IdMultipleItemsDataGrid As Integer = 23
    Public Const IdMultipleItems As Integer = 22
    Public Const IdNewItemShortName As Integer = 19
    Public Const IdNewValueCorrespondenceShortName As Integer = 20
    Public Const IdNewValueCorrespondenceOption7 As Integer = 13
    Public Const IdNewValueCorrespondenceOption8 As Integer = 14
    Public Const IdNewValueCorrespondenceOption9 As Integer = 15
    Public Const IdNewItemSolution As Integer = 18

    Friend WithEvents lstValueCorrespondence As System.Windows.Forms.ListView
    Friend WithEvents lblAvailableScales As System.Windows.Forms.Label
    Friend WithEvents btnMinimizelstScales As System.Windows.Forms.Button
    Friend WithEvents btnMaximizelstScales As System.Windows.Forms.Button
    Friend WithEvents lblAvailableItems As System.Windows.Forms.Label
    Friend WithEvents btnMaximizelstItems As System.Windows.Forms.Button

    '----------------------------- Action Handlers------------------------------

    Private Sub btnMinimizelstScales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimizelstScales.Click

        CloseAll("frmPopUpWindow")
        lblAvailableItems.Show()
        lblAvailableValueCorrespondence.Show()
        btnMaximizelstItems.Show()
        btnMaximizelstValueCorrespondence.Show()
        lstItems.Show()
        lstValueCorrespondence.Show()

        SetListViewSize(lstScales, 2)

        SetButtonsAbovelstScales()

        ' Puts the label above the list by a fraction of the form height. For example, a height of
        ' 700 gives 20 pixels.
        lblAvailableScales.Top = CInt(lstScales.Top - Me.Height / 35)
        ' Centres the label over the list.
        lblAvailableScales.Left = CInt(lstScales.Left + lstScales.Width / 2 - lblAvailableScales.Width / 2)

        btnMinimizelstScales.Hide()
        btnMaximizelstScales.Show()
        btnMaximizelstScales.Top = lstScales.Top
        btnMaximizelstScales.Left = lstScales.Left + lstScales.Width

    End Sub

    Private Sub txtNameOfMultipleItemsScales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNameOfMultipleItemsScales.Click
        ' Records which form and which part last had focus, for the formula tool to use.
        FormThatCallForMathematicalFormulas = IdMultipleItems
        PartOfTheFormThatGetFocus = IdMultipleItemsName
    End Sub

    Private Sub dgrMultipleitems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgrMultipleitems.Click
        FormThatCallForMathematicalFormulas = IdMultipleItems
        PartOfTheFormThatGetFocus = IdMultipleItemsDataGrid

    End Sub

    Public Function RowIsEmpty(ByVal Row As Integer) As Boolean
        RowIsEmpty = True
        ' Columns 0 to 20: the prompt and the ten option / points pairs. A cell is empty when it
        ' shows no text.
        For i As Integer = 0 To 20
            If Len(dgrMultipleitems.Item(i, Row).FormattedValue) > 0 Then
                Return False
            End If
        Next
    End Function

    Private Function CountDataGridItems() As Integer
        Dim Row As Integer = 0
        ' Counting stops at the first empty row, so rows after a gap are not counted.
        While Not RowIsEmpty(Row)
            Row = Row + 1
        End While
        Return Row
    End Function

    Private Sub btnAbortMultipleItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbortMultipleItems.Click
        ShowCreatePanel(Nothing)
        dgrMultipleitems.Rows.Clear()
    End Sub

    Private Sub PutMultipleItemsToActiveLists()

        Dim AllCellsFullGreen As Boolean
        Dim ScaleToInsert As clsScale
        Dim DataGridRows As Integer, MultipleItemsAA As Integer, PointsColumnNumber As Integer, Row As Integer
        Dim stValue As String, i As Integer, stValueLine As String, RowsToCheck As List(Of String)

        Dim StringContainer As String, char1 As String, Explanation As String, GrPoints As Integer, ColumnFrom As Integer

        Dim PopUpMessageText As String, NewItem As clsItem, NewValueCorrespondence As clsValueCorrespondence

        Dim vCorrespondenceAlreadyExists As Boolean, vNewItemAlreadyExists As Boolean
        Dim at As Integer = 0, ValueCorrespondenceAtItemOrderOfAppearance As Integer, ItemOrderOfAppearance As List(Of Integer)

        Dim newActiveScaleList As List(Of clsScale)
        Dim ModifiedScalePosition As Integer, Move As Integer
        Dim oScale As clsScale

        DataGridRows = dgrMultipleitems.RowCount

        RowsToCheck = New List(Of String)

        AllCellsFullGreen = True

        'Τα κελία γίνονται άσπρα
        For ColumnFrom = 1 To 21
            ' Row runs to DataGridRows - 1 and cells are read at Row - 1, so the last grid row is
            ' never checked. Columns 0 to 20 are reset to white.
            For Row = 1 To DataGridRows - 1
                dgrMultipleitems.Item(ColumnFrom - 1, Row - 1).Style.BackColor = Color.White
            Next
        Next
        'Έλεγχος για το αν σε κάποια γραμμή ο/η εκφώνηση είναι κενή, αλλά δίδονται βαθμοί στις επιλογές
        For Row = 1 To DataGridRows - 1
            stValue = CType(dgrMultipleitems.Item(0, Row - 1).FormattedValue, String)
            If Len(Trim(stValue)) = 0 Then
                dgrMultipleitems.Item(0, Row - 1).Style.BackColor = Color.YellowGreen
                RowsToCheck.Add("Κενή εκφώνηση ερώτησης στη γραμμή " & Row & "." & vbCrLf)
                AllCellsFullGreen = False
            End If
        Next
        'Έλεγχος για το αν κάποιος βαθμός δεν είναι παρά μόνο αριθμός
        'Χαρακτήρας προς χαρακτήρα
        For PointsColumnNumber = 3 To 21 Step 2
            For Row = 1 To DataGridRows - 1
                stValueLine = CType(dgrMultipleitems.Item(PointsColumnNumber - 1, Row - 1).FormattedValue, String)
                For i = 0 To stValueLine.Length - 1
                    char1 = stValueLine.Chars(i)
                    ' A minus is a sign only in front of digits.
                    If ((char1 <> "-" Or i > 0 Or stValueLine.Length = 1) And char1 <> "0" And char1 <> "1" And char1 <> "2" And char1 <> "3" And char1 <> "4" _
                And char1 <> "5" And char1 <> "6" And char1 <> "7" And char1 <> "8" And char1 <> "9") Then
                        dgrMultipleitems.Item(PointsColumnNumber - 1, Row - 1).Style.BackColor = Color.YellowGreen
                        RowsToCheck.Add("Ο " & CStr(Math.Truncate(PointsColumnNumber / 2)) & "ος βαθμός της " & CType(Row, String) & "ης ερώτησης πρέπει να είναι αριθμός!" & vbCrLf)
                        AllCellsFullGreen = False
                    End If
                Next
            Next
        Next
        'Έλεγχος για το κενή επιλογή αν βαθμός έχει δοθεί
        For MultipleItemsAA = 3 To 21 Step 2
            For Row = 1 To DataGridRows - 1
                StringContainer = CType(dgrMultipleitems.Item(MultipleItemsAA - 1, Row - 1).FormattedValue, String)
                Explanation = CType(dgrMultipleitems.Item(MultipleItemsAA - 2, Row - 1).FormattedValue, String)
                If Len(Explanation) = 0 And Len(StringContainer) > 0 Then
                    dgrMultipleitems.Item(MultipleItemsAA - 2, Row - 1).Style.BackColor = Color.YellowGreen
                    RowsToCheck.Add("H " & CStr(Math.Truncate(MultipleItemsAA / 2)) & "η επιλογή της ερώτησης " & Row & " δεν μπορεί να είναι κενή!" & vbCrLf)
                    AllCellsFullGreen = False
                End If
            Next
        Next
        'Έλεγχος για το στήλη που αντιστοιχεί σε βαθμούς μήπως είναι κενή
        For GrPoints = 2 To 20 Step 2
            For Row = 1 To DataGridRows - 1
                StringContainer = CType(dgrMultipleitems.Item(GrPoints - 1, Row - 1).FormattedValue, String)
                Explanation = CType(dgrMultipleitems.Item(GrPoints, Row - 1).FormattedValue, String)
                If Len(StringContainer) > 0 And Len(Explanation) = 0 Then
                    dgrMultipleitems.Item(GrPoints, Row - 1).Style.BackColor = Color.YellowGreen
                    RowsToCheck.Add("Ο " & CStr(Math.Truncate(GrPoints / 2)) & "ος βαθμός της ερώτησης " & Row & " δεν μπορεί να είναι κενός!" & vbCrLf)
                    AllCellsFullGreen = False
                End If

            Next
        Next
        ' All checks run before anything is reported, so one message lists every problem. Nothing
        ' is added to the lists while any cell is flagged.
        If Not AllCellsFullGreen Then
            PopUpMessageText = ""

            For Each pItem As String In RowsToCheck
                PopUpMessageText = PopUpMessageText & pItem
            Next
            PopUpMessageText = PopUpMessageText & "Διορθώστε και επαναλάβετε την υποβολή!"

            MyPopUpMessage(PopUpMessageText, Me.Width, Me.Height, True, -1)
            Return
        End If

        ItemOrderOfAppearance = New List(Of Integer)
        'Αν όλα τα κελία του datagrid είναι πλήρη και μέχρι πληρους βαθμολογημένα, αλλά δεν είναι όλα τα κελία του datagrid πλήρη
        'Η βαθμολόγηση δέχεται να είναι διαφορετική αρκεί η εκφώνηση να είναι ίδια! 
        'Θεωρώντας τον εισηγητή ικανό έτσι ώστε να διορθώσει τη περίπτωση που η βαθμολόγηση είναι με λάθος
        For Row = 1 To DataGridRows - 1

            'Δημιουργία νέας επιλογής ερώτησης 
            NewValueCorrespondence = New clsValueCorrespondence
            i = 1
            ' Reads the ten option/points pairs (i = 1, 3, ... 19 with i + 1). Empty cells are
            ' skipped, so UserPrompt and Values can end up with different counts.
            Do
                If Len(dgrMultipleitems.Item(i, Row - 1).FormattedValue) > 0 Then
                    NewValueCorrespondence.UserPrompt.Add(CStr(dgrMultipleitems.Item(i, Row - 1).FormattedValue))
                End If

                If Len(dgrMultipleitems.Item(i + 1, Row - 1).FormattedValue) > 0 Then
                    NewValueCorrespondence.Values.Add(CType(dgrMultipleitems.Item(i + 1, Row - 1).FormattedValue, Integer))
                End If
                i = i + 2
            Loop While i <= 19
            'Δίνεται όνομα με βάση τη σύμβαση για τις αυτόματα καταχωρήσεις
            NewValueCorrespondence.Name = "Ομάδα επιλογών" & CStr(Now.Date)
            'Ημερομηνία καταχωρησης γίνεται η τρέχουσα ημερομηνία
            NewValueCorrespondence.DateSubmitted = Now
            'Γίνεται η επιλογή ερώτησης ομαδική (απαίτηση του ερωτηματολογίου)
            NewValueCorrespondence.HowToAppearInWebPage = 1

            vCorrespondenceAlreadyExists = True

            ' A row without any points gets NullValueCorrespondenceInnerCode. A new set of points
            ' gets a new inner code, and a repeated one reuses the existing code.
            If (NewValueCorrespondence.Values.Count = 0) Then
                ValueCorrespondenceAtItemOrderOfAppearance = NullValueCorrespondenceInnerCode
            ElseIf (NewValueCorrespondence.Values.Count > 0) And (Not NewValueCorrespondence.AlreadyExistInActiveValueCorrespondenceList(at, vCorrespondenceAlreadyExists)) Then
                NewValueCorrespondence.SetInnerCode()
                ActiveValueCorrespondences.Add(NewValueCorrespondence)
                ValueCorrespondenceAtItemOrderOfAppearance = NewValueCorrespondence.InnerCode

            ElseIf (NewValueCorrespondence.Values.Count > 0) And (NewValueCorrespondence.AlreadyExistInActiveValueCorrespondenceList(at, vCorrespondenceAlreadyExists)) Then
                ' This reads ActiveValueCorrespondences(at), so it relies on the call above
                ' leaving the match position in at.
                ValueCorrespondenceAtItemOrderOfAppearance = ActiveValueCorrespondences.Item(at).InnerCode

            End If

            'Για κάθε ερώτηση
            NewItem = New clsItem
            NewItem.Prompt = CStr(dgrMultipleitems.Item(0, Row - 1).FormattedValue)
            'Αντιστοίχηση επιλογών
            NewItem.ValueCorrespondence = ValueCorrespondenceAtItemOrderOfAppearance
            'Ο χρήστης βάζει όνομα ερώτησης βάσει της σύμβασης που ακολουθούμε για τις αυτόματες καταχωρήσεις
            NewItem.Name = "Ερώτηση " & CStr(Row)
            'Ο χρήστης βάζει ημερομηνία που καταχώρησε την ερώτηση
            NewItem.DateSubmitted = Now
            'Λύση στην ερώτηση βάζει ο χρήστης
            NewItem.Solution = ""

            vNewItemAlreadyExists = True

            ' A repeated question is not added again; its existing inner code goes into the order
            ' instead.
            If Not NewItem.AlreadyExistInActiveItemList(at, vNewItemAlreadyExists) Then
                NewItem.SetInnerCode()
                ItemOrderOfAppearance.Add(NewItem.InnerCode)
                ActiveItems.Add(NewItem)
            Else
                ' This reads ActiveItems(at), so it relies on AlreadyExistInActiveItemList leaving
                ' the match position in at.
                ItemOrderOfAppearance.Add(ActiveItems(at).InnerCode)
            End If
        Next

        ScaleToInsert = New clsScale

        If Len(Trim(txtNameOfMultipleItemsScales.Text)) = 0 Then
            ' CStr(Now.Date) is joined with no space, so two automatic names made on the same day
            ' are identical.
            ScaleToInsert.Name = "Ομάδα ερωτήσεων" & CStr(Now.Date)
        Else
            ScaleToInsert.Name = txtNameOfMultipleItemsScales.Text
        End If

        ScaleToInsert.Description = txtMultipleItemScaleDescription.Text

        ScaleToInsert.ItemOrderOfAppearance = ItemOrderOfAppearance
        ScaleToInsert.DateSubmitted = Now
        ' The scale always gets a new inner code, including when it replaces an existing one.
        ScaleToInsert.SetInnerCode()

        If ScaleToInsert.ItemOrderOfAppearance.Count > 0 Then

            ' The mode is chosen by the button text, so that text has to match StringsRepository
            ' exactly. If it matches neither value, nothing is added.
            If (btnSubmitMultipleItems.Text = StringsRepository.txtSubmitScale) Then

                ActiveScales.Add(ScaleToInsert)
                MyPopUpMessage("Η καταχώρηση πραγματοποιήθηκε με επιτυχία!", Me.Width, Me.Height, True, -1)
            ElseIf (btnSubmitMultipleItems.Text = StringsRepository.txtModifyScale) Then
                ModifiedScalePosition = FindScalePositionInActiveListFromInnerCode(ModifiedScaleInnerCode)
                ' Rebuilds the list with the new scale in the old one's slot. For example, for
                ' positions 0..4 and a change at 2, the result is 0, 1, new, 3, 4.
                newActiveScaleList = New List(Of clsScale)
                For Move = 0 To ModifiedScalePosition - 1
                    newActiveScaleList.Add(ActiveScales.Item(Move))
                Next
                newActiveScaleList.Add(ScaleToInsert)

                For Move = ModifiedScalePosition + 1 To ActiveScales.Count - 1
                    newActiveScaleList.Add(ActiveScales.Item(Move))
                Next
                ' The same list object is cleared and refilled rather than replaced, so every
                ' holder of ActiveScales sees the change.
                ActiveScales.Clear()
                For Each oScale In newActiveScaleList
                    ActiveScales.Add(oScale)
                Next
                MyPopUpMessage("Η μεταβολή πραγματοποιήθηκε με επιτυχία!", Me.Width, Me.Height, True, -1)

            End If

            tbMainControl.SelectedTab = tbManage
            ShowManagePanel(pnlShowAll)

        Else
            MyPopUpMessage("Δεν βρέθηκαν ερωτήσεις!", Me.Width, Me.Height, True, -1)

        End If

        ' These steps run in every branch, including when no questions were found.
        InitpnlShowAll()

        CanCloseApplication = False

        ChangeTextOfTheMainWindow()
        SaveEnviroment()
        SetCounters()

    End Sub

    Private Sub btnSubmitMultipleItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitMultipleItems.Click

        ' 1 submits questions and 2 evaluates a scale. Any other value does nothing.
        Select Case DataGridCharacter
            Case 1
                PutMultipleItemsToActiveLists()
            Case 2
                EvaluateScale()
        End Select


    End Sub

    Private Sub ΔιαγραφToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDelete.Click
        Dim cell As DataGridViewCell, column As Integer, row As Integer
        'Σε αντίθεση με την εικόνα που δίνεται στο μηνυμα, δεν αφαιρείται
        'το κελί, αλλά απλά αλλάζει η τιμή του
        For Each cell In dgrMultipleitems.SelectedCells
            column = cell.ColumnIndex
            row = cell.RowIndex
            'Στην αντιστοιχία τιμών δεν μπορείς να σβήσεις τα δύο πρώτα κελεία
            If (DataGridCharacter = 2 And (column = 0 Or column = 1)) Then
            Else
                dgrMultipleitems.Item(column, row).Value = ""
            End If
        Next
    End Sub

    Private Sub DataGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgrMultipleitems.KeyUp

        If IsNothing(dgrMultipleitems.SelectedCells) Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Delete Then

            ' The cell is late-bound through Object, as in the other delete paths.
            For Each cell As Object In dgrMultipleitems.SelectedCells
                Dim column As Integer, row As Integer
                column = cell.ColumnIndex
                row = cell.RowIndex
                'Στην αντιστοιχία τιμών δεν μπορείς να σβήσεις τα δύο πρώτα κελεία
                If (DataGridCharacter = 2 And (column = 0 Or column = 1)) Then
                Else
                    dgrMultipleitems.Item(column, row).Value = ""
                End If
            Next
        End If

    End Sub

    Private Sub ΑποκοπήToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuCut.Click
        Dim cell As DataGridViewCell, column As Integer, row As Integer

        'If the DataGridView is in edit mode and it is showing the cursor then A PROBLEM OCCURS 
        'So Encapsulate all the process with the condition OTHERWISE THERE MAY BE A RUNTIME ERROR

        If dgrMultipleitems.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                Clipboard.SetDataObject(dgrMultipleitems.GetClipboardContent())

                'EXCEL paste it but when you save it as not excel in the same directory
                'It reports that cut and paste (CTRL + X then CTRL + V) cannot report the cells that were cut!
                'Instead when the text is put in the clipboard they cut and paste it properly!

                'Replace the cell contents (only the cell changes so no verification is needed  
                For Each cell In dgrMultipleitems.SelectedCells
                    column = cell.ColumnIndex
                    row = cell.RowIndex
                    'Στην αντιστοιχία τιμών δεν μπορείς να σβήσεις τα δύο πρώτα κελεία
                    If (DataGridCharacter = 2 And (column = 0 Or column = 1)) Then
                    Else
                        dgrMultipleitems.Item(column, row).Value = ""
                    End If
                Next
            Catch externalEx As ExternalException
                TextBox1.Text = "The Clipboard could not be accessed. Please try again."
            End Try

        End If

    End Sub

    Private Sub ΑντιγραφήToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuCopy.Click

        If dgrMultipleitems.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                ' Add the selection to the clipboard.
                Clipboard.SetDataObject(dgrMultipleitems.GetClipboardContent())
            Catch externalEx As ExternalException
                TextBox1.Text = "The Clipboard could not be accessed. Please try again."
            End Try

        End If

    End Sub


    Private Sub ΕπικόλησηToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuPaste.Click

        'Παρένθεση στα κελία που χαρακτηρίζονται από τους χαρακτήρες 9 που είναι ΤΑΒ και 13 που είναι RETURN

        Dim NumberOfPastedRows As Integer, ColIndex As Integer, RowIndex As Integer, StartCol As Integer

        'Filling cells with text from the clipboard was easier than expected
        '  Tab is char 9, so Chr(9) produces that character            
        '  CR or LF it the same as pressing ENTER. vbCr = Chr(13), vbLf = chr(10) so use Chr(13)"

        Dim NewRowsNeededToBeAddedToDataGrid As Integer, i As Integer, c As String

        RowIndex = dgrMultipleitems.SelectedCells.Item(0).RowIndex
        ColIndex = dgrMultipleitems.SelectedCells.Item(0).ColumnIndex
        StartCol = ColIndex
        ' Counts the pieces between carriage returns, which is the number of rows the paste will
        ' fill. For example, "a\tb\r\nc\td" gives 2. A trailing CR adds one more, empty, piece.
        NumberOfPastedRows = Split(Clipboard.GetText, vbCr).Count
        'NumberOfPastedRows denotes and the real number of rows that I need

        If RowIndex + NumberOfPastedRows > dgrMultipleitems.Rows.Count - 1 Then
            NewRowsNeededToBeAddedToDataGrid = RowIndex + NumberOfPastedRows - dgrMultipleitems.Rows.Count
            For i = 1 To NewRowsNeededToBeAddedToDataGrid
                dgrMultipleitems.Rows.Add()
            Next
        End If

        i = 0
        'Για να μην αφήνει καθαρό το κελί που αντιγράφει
        dgrMultipleitems.Item(ColIndex, RowIndex).Value = ""

        While i < Clipboard.GetText.Length

            c = Clipboard.GetText.Chars(i)
            ' A tab moves one column to the right, and that cell is cleared before characters are
            ' appended to it.
            If AscW(c) = 9 Then
                ColIndex = ColIndex + 1
                dgrMultipleitems.Item(ColIndex, RowIndex).Value = ""
            ElseIf AscW(c) = 13 Then
                RowIndex = RowIndex + 1
                ColIndex = StartCol
                i = i + 1
                dgrMultipleitems.Item(ColIndex, RowIndex).Value = ""
            Else
                ' Every other character is appended to the current cell, so a cell's text builds
                ' up one character at a time.
                dgrMultipleitems.Item(ColIndex, RowIndex).Value = dgrMultipleitems.Item(ColIndex, RowIndex).Value & c
            End If

            i = i + 1
        End While

    End Sub

    Private Sub tbMainControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMainControl.SelectedIndexChanged
        ShowManagePanel(pnlShowAll)
    End Sub

    '---------------------------Members---------------------------------------

    Public Function Cipher(ByVal StringToProtect As String) As String
        Dim c As Char, n As Integer
        Dim PWD As String = ""
        n = 1
        For Each c In StringToProtect
            ' Characters at odd positions (1st, 3rd, ...) are shifted up by one code point, and
            ' even positions are left unchanged. For example, "ab" becomes "bb".
            PWD = PWD & ChrW(AscW(c) + (n Mod 2))
            n = n + 1
        Next
        Return PWD
    End Function

    Public Function Decipher(ByVal StringToRecover As String) As String
        Dim c As Char, n As Integer
        Dim PWD As String = ""
        n = 1
        For Each c In StringToRecover
            ' Reverses Cipher by shifting the same odd positions down by one.
            PWD = PWD & ChrW(AscW(c) - (n Mod 2))
            n = n + 1
        Next
        Return PWD
    End Function

    Public Function TextBoxIsEmpty(ByVal WhatTextBox As Object) As Object
        TextBoxIsEmpty = False
        ' Resets to white first, so a box flagged earlier loses its colour once it is filled.
        WhatTextBox.BackColor = Color.White
        ' Text made only of whitespace counts as empty.
        If Len(Trim(WhatTextBox.Text)) = 0 Then
            TextBoxIsEmpty = True
            WhatTextBox.BackColor = ColorOfEmptyTextBox

        End If
    End Function

    Private Sub btnSubmitToWriter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitToWriter.Click
        Try
            ' InnerCodeOfScale is set before the writer opens. If no item is focused or the text
            ' is not a number, the exception is swallowed and the writer does not open.
            InnerCodeOfScale = CInt(lstScales.FocusedItem.SubItems(0).Text)
            My.Forms.frmCreateWriter.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub InitCalculateValuesDataGrid()

        txtMultipleItemScaleDescription.Text = ""
        txtNameOfMultipleItemsScales.Text = ""

        dgrMultipleitems.Rows.Clear()
        dgrMultipleitems.Columns.Clear()
        ' Builds 52 columns: "aa", the prompt, and then columns "1" to "50".
        InsertColumnToDataGrid("aa", "αα", 40, True, Windows.Forms.DataGridViewContentAlignment.MiddleCenter, False)
        InsertColumnToDataGrid("promt", "Εκφώνηση", -1, True, Windows.Forms.DataGridViewContentAlignment.MiddleLeft, False)
        Dim i As Integer
        For i = 1 To 50 Step 1
            InsertColumnToDataGrid(i.ToString, i.ToString, 40, False, Windows.Forms.DataGridViewContentAlignment.MiddleCenter, False)
        Next
    End Sub

    Private Function CountValidAnswers(ByVal Row_finish As Integer) As Integer
        Dim Column As Integer
        Column = 0
        ' Counts consecutive used columns from column 2 onward. For example, if columns 2 and 3
        ' have text and 4 is empty in every row, the result is 2. It stops at the last column.
        While Column + 2 < dgrMultipleitems.ColumnCount AndAlso Not AllCellsEmpty(Column + 2, Row_finish)
            Column = Column + 1
        End While
        Return Column
    End Function

    Public Function AllCellsEmpty(ByVal column As Integer, ByVal Row_finish As Integer) As Boolean
        AllCellsEmpty = True
        Dim row As Integer

        ' Row_finish is inclusive, and a cell holding only whitespace counts as empty.
        For row = 0 To Row_finish
            If Len(Trim(CType(dgrMultipleitems.Item(column, row).FormattedValue, String))) > 0 Then
                AllCellsEmpty = False
            End If
        Next
    End Function

End Class
