' Late binding on Object variables, which Option Strict Off allows, carries every call into
' LibreOffice Calc through UNO automation. The method builds a two-sheet workbook for one scale
' and waits while the user types answers into it, then validates, scores and saves them. The first
' sheet is a grid with one row per item, in the scale's order of appearance, and 50 numbered
' respondent columns. The second sheet lists each item's prompt and the codes accepted for each
' option. A per-item list of value correspondences, built in row order, links both phases: it
' bounds the allowed codes and supplies each respondent's points before the workbook is stored as
' an .ods file.
Option Strict Off

Imports System.IO

Imports Microsoft.Win32

Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    Private Sub MakeCalcDocumentFromQuestionnaire(ByVal BufferScale As clsScale)

        Dim BufferSheet As Object
        Dim sheet1 As Object
        Dim sheet2 As Object
        Dim oServiceManager As Object
        Dim oDesktop As Object
        Dim oCalcDocument As Object

        Dim NoProperties() As Object
        ' The UNO service manager is reached through COM, and the desktop it creates is what opens
        ' new documents.
        oServiceManager = CreateObject("com.sun.star.ServiceManager")
        oDesktop = oServiceManager.createInstance("com.sun.star.frame.Desktop")
        ' ReDim to -1 gives an empty array, which is passed wherever UNO expects an empty property
        ' sequence, both here and for storeToURL at the end.
        ReDim NoProperties(-1)
        Try
            ' private:factory/scalc with the _blank frame opens a new, empty spreadsheet window;
            ' if Calc cannot be started the method reports it and returns before any sheet work.
            oCalcDocument = oDesktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, NoProperties)
        Catch ex As Exception
            MyMessageBox(StringsRepository.txtCanNotStartCalcPleaseCheckLibreOfficeInstallation, _
                StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
            Exit Sub
        End Try
        ' Sheet indices 0 and 1 are both used below, so a new document with a single sheet gets a
        ' second one inserted; a document with more sheets keeps them, and only the first two are
        ' renamed.
        If oCalcDocument.Sheets.Count = 1 Then
            BufferSheet = oCalcDocument.createInstance("com.sun.star.sheet.Spreadsheet")
            oCalcDocument.Sheets.insertByName(StringsRepository.txtNewSheet, BufferSheet)
        End If
        sheet1 = oCalcDocument.Sheets.getByIndex(0)
        sheet1.Name = StringsRepository.txtData
        ' Step 3 : Name the second sheet.
        sheet2 = oCalcDocument.Sheets.getByIndex(1)
        sheet2.Name = StringsRepository.txtIndex

        ' Step 4 : Set the justification for both sheets
        sheet1.VertJustify = 2
        sheet1.HoriJustify = 2
        sheet1.CharHeight = 11

        ' Near-white RGB(250,250,250) is the neutral background; validation later resets answer
        ' cells to this same value before marking invalid ones.
        sheet1.Rows().CellBackColor = RGB(250, 250, 250)
        sheet1.Columns.Width = 1030

        sheet2.VertJustify = 2
        sheet2.HoriJustify = 2
        sheet2.CharHeight = 11
        sheet2.Rows.CellBackColor = RGB(250, 250, 250)

        ' Step 5 : Process the sheet.
        Dim CentralCellPositionY, CentralCellPositionX As Integer
        Dim ScaleTitle As String
        CentralCellPositionX = 3
        CentralCellPositionY = 9

        '/////////////////////////////////////////////////////////////////
        ' Step 5.a Fix the questions side
        '/////////////////////////////////////////////////////////////////
        'Name of the scale
        ScaleTitle = StringsRepository.txtScale + StringsRepository.txtDoubleDots
        ' A name that is blank after trimming leaves ScaleTitle empty, so the heading keeps only
        ' its fixed sentence; any other name is appended after the label.
        If Len(Trim(BufferScale.Name)) > 0 Then
            ScaleTitle = ScaleTitle + BufferScale.Name
        ElseIf (Len(Trim(BufferScale.Name)) = 0) And (Len(Trim(BufferScale.Name)) > 0) Then
            ScaleTitle = ScaleTitle + BufferScale.Name
        ElseIf (Len(Trim(BufferScale.Name)) = 0) And (Len(Trim(BufferScale.Name)) = 0) Then
            ScaleTitle = ""
        End If
        ' With CentralCellPositionX = 3 and CentralCellPositionY = 9, sheet1 has its title in row
        ' 0, creation time in row 1, instructions in row 3, the answers header in row 6, the
        ' question header and respondent numbers in row 7, and items from row 8. Columns 3 to 52
        ' (X + 49) are the 50 respondent columns, so full-width headings merge up to column 52.
        PutIntoCalc(sheet1, 0, 0, ("Φύλλο καταγραφής αποκρίσεων." + ScaleTitle), 2, 0)
        sheet1.getCellRangeByPosition(0, 0, CentralCellPositionX + 49, 0).merge(True)
        'First sentence
        PutIntoCalc(sheet1, 0, 1, "Δημιουργήθηκε από το Θεματογράφο στις " & Now(), 2, 0)
        sheet1.getCellRangeByPosition(0, 1, CentralCellPositionX + 49, 1).merge(True)

        'Second sentence
        PutIntoCalc(sheet1, 0, 3, "Οδηγίες : Κάθε μία γραμμή είναι μία ερώτηση και κάθε μία στήλη είναι ένας ερωτώμενος. " _
                                  & "Καταχωρήστε τις αποκρίσεις και μετά επιλέξτε ""Υποβολή"" στο παράθυρο του Θεμάτογράφου! " _
                                  & "Η αντιστοίχιση παρουσιάζεται στο φύλλο ""Παράρτημα""", 1, 0)
        sheet1.getCellRangeByPosition(0, 3, CentralCellPositionX + 49, 3).merge(True)

        'Third sentence
        PutIntoCalc(sheet1, CentralCellPositionX - 3, CentralCellPositionY - 2, "Ερωτήσεις", 2, 0)
        ' The question area spans columns 0 to 2: scale name, item number and item name.
        sheet1.getCellRangeByPosition(CentralCellPositionX - 3, CentralCellPositionY - 2, CentralCellPositionX - 1, CentralCellPositionY - 2).merge(True)

        PutIntoCalc(sheet1, CentralCellPositionX, CentralCellPositionY - 3, "Απαντήσεις", 2, 0)
        sheet1.getCellRangeByPosition(CentralCellPositionX, CentralCellPositionY - 3, CentralCellPositionX + 49, CentralCellPositionY - 3).merge(True)

        ' Cellcolor is read from form state and colours the strip above the question columns in
        ' row 6.
        sheet1.getCellRangeByPosition(0, CentralCellPositionY - 3, (CentralCellPositionX - 1), CentralCellPositionY - 3).CellBackColor = Cellcolor

        '//////////////////////////////////////////////////////////////
        'Step 5.b  Second Sheet
        '//////////////////////////////////////////////////////////////

        PutIntoCalc(sheet2, 0, 1, "Παράρτημα : Χρησιμοποιήστε την παρακάτω κωδικοποίηση για την εισαγωγή των αποκρίσεων", 2, 0)
        ' Sheet2 headings merge up to column 18 (X + 15), which covers the first two 5-column
        ' option blocks starting at column 9.
        sheet2.getCellRangeByPosition(0, 1, CentralCellPositionX + 15, 1).merge(True)

        PutIntoCalc(sheet2, 0, 3, "Μπορείτε να χρησιμοποιείτε οποιοδήποτε από τα διαθέσιμα σύμβολα για την καταχώρηση των αποκρίσεων", 1, 0)
        sheet2.getCellRangeByPosition(0, 3, CentralCellPositionX + 15, 3).merge(True)

        PutIntoCalc(sheet2, 0, 4, "Σε περίπτωση μη απάντησης απλά αφήστε το αντίστοιχο κελί κενό.", 1, 0)
        sheet2.getCellRangeByPosition(0, 4, CentralCellPositionX + 15, 4).merge(True)

        PutIntoCalc(sheet2, CentralCellPositionX - 3, CentralCellPositionY - 2, "Ερωτήσεις", 2, 0)
        sheet2.getCellRangeByPosition(CentralCellPositionX - 3, CentralCellPositionY - 2, CentralCellPositionX - 2, CentralCellPositionY - 2).merge(True)

        PutIntoCalc(sheet2, CentralCellPositionX - 1, CentralCellPositionY - 2, "Εκφώνηση", 2, 0)
        ' Prompts occupy columns 2 to 7, and column 8 stays empty as a gap before the option
        ' blocks at column 9 (X + 6).
        sheet2.getCellRangeByPosition(CentralCellPositionX - 1, CentralCellPositionY - 2, CentralCellPositionX + 4, CentralCellPositionY - 2).merge(True)

        PutIntoCalc(sheet2, CentralCellPositionX + 6, CentralCellPositionY - 2, "Αποδεκτές αποκρίσεις (δηλαδή με τι να συμπληρωθεί το κάθε κελί!)", 2, 0)
        sheet2.getCellRangeByPosition(CentralCellPositionX + 6, CentralCellPositionY - 2, CentralCellPositionX + 15, CentralCellPositionY - 2).merge(True)

        ' Calc screen updates are suspended while the item rows are written, and unlockControllers
        ' resumes them after the respondent numbering.
        oCalcDocument.lockControllers()

        Dim CellPositionY As Integer
        Dim QuestionCounter As Integer

        Dim BufferItem As clsItem
        CellPositionY = CentralCellPositionY
        QuestionCounter = 0
        Dim ValueCorrespondenceOfEachItem As New List(Of clsValueCorrespondence)

        ' First sheet
        PutIntoCalc(sheet1, CentralCellPositionX - 3, CellPositionY - 1, BufferScale.Name, 1, 2)
        ' The scale name cell in column 0 is merged down over all item rows; with 5 items it
        ' covers rows 8 to 12. The same merge is made on sheet2.
        sheet1.getCellRangeByPosition(CentralCellPositionX - 3, CellPositionY - 1, CentralCellPositionX - 3, (CellPositionY) - 1 + BufferScale.ItemOrderOfAppearance.Count - 1).merge(True)

        ' Second sheet
        PutIntoCalc(sheet2, CentralCellPositionX - 3, CellPositionY - 1, BufferScale.Name, 1, 2)
        sheet2.getCellRangeByPosition(CentralCellPositionX - 3, CellPositionY - 1, CentralCellPositionX - 3, (CellPositionY) - 1 + BufferScale.ItemOrderOfAppearance.Count - 1).merge(True)

        Dim ItemCounter As Integer
        ItemCounter = 0
        ' The option text below indexes SmallLetters, BigLetters, SmallGrLetters, BigGrLetters,
        ' SmallLatin and BigLatin by option position, so each must have at least as many entries
        ' as the longest option list.
        LoadLetters()
        For Each ActiveItemInnerCode As Integer In BufferScale.ItemOrderOfAppearance
            Dim Item_no As Integer
            Dim ValueCor_no As Integer

            ' ItemOrderOfAppearance holds inner codes, not positions, so each code is mapped to
            ' its index in ActiveItems before the item is read.
            Item_no = FindItemPositionInActiveListFromInnerCode(ActiveItemInnerCode)
            BufferItem = ActiveItems.Item(Item_no)
            ' First sheet
            PutIntoCalc(sheet1, CentralCellPositionX - 2, CellPositionY - 1 + ItemCounter, ItemCounter + 1, 2, 0)
            PutIntoCalc(sheet1, CentralCellPositionX - 1, CellPositionY - 1 + ItemCounter, BufferItem.Name, 1, 0)
            ' A single space goes into the first respondent column of each item row, and that cell
            ' gets the neutral background.
            PutIntoCalc(sheet1, CentralCellPositionX, CellPositionY - 1 + ItemCounter, " ", 2, 0)
            sheet1.getCellByPosition(CentralCellPositionX, CellPositionY - 1 + ItemCounter).CellBackColor = RGB(250, 250, 250)

            ' Second sheet
            PutIntoCalc(sheet2, CentralCellPositionX - 2, CellPositionY - 1 + ItemCounter, ItemCounter + 1, 2, 0)
            PutIntoCalc(sheet2, CentralCellPositionX - 1, CellPositionY - 1 + ItemCounter, BufferItem.Prompt, 1, 0)
            sheet2.getCellRangeByPosition(CentralCellPositionX - 1, CellPositionY - 1 + ItemCounter, CentralCellPositionX + 4, CellPositionY - 1 + ItemCounter).merge(True)

            Dim BufferValueCorrespondenceInnerCode As Integer
            BufferValueCorrespondenceInnerCode = BufferItem.ValueCorrespondence
            ' The value correspondence is also found by inner code; a negative position means no
            ' active set matched, and the next statement replaces it with an empty set.
            ValueCor_no = FindValueCorrespondencePositionInActiveListFromInnerCode(BufferValueCorrespondenceInnerCode)
            ' One entry is added per item, open questions included, so index ItemCounter here
            ' matches the question row used later for checking and scoring. An open question has
            ' no set, so it gets an empty one: only a blank answer is accepted, and it scores 0.
            ValueCorrespondenceOfEachItem.Add(If(ValueCor_no < 0, New clsValueCorrespondence, ActiveValueCorrespondences(ValueCor_no)))

            ' Second sheet only. First sheet is just a number.
            If BufferValueCorrespondenceInnerCode = NullValueCorrespondenceInnerCode Then
                PutIntoCalc(sheet2, CentralCellPositionX + 6, CellPositionY - 1 + ItemCounter, "Ερώτηση ανοικτής συμπλήρωσης...", 1, 0)
            Else
                Dim BufferValueCorrespondence As New clsValueCorrespondence
                ' This branch indexes ActiveValueCorrespondences with ValueCor_no directly, so any
                ' item whose code is not the null code must have a matching active set.
                BufferValueCorrespondence = ActiveValueCorrespondences(ValueCor_no)
                Dim CellOffset As Integer
                CellOffset = 0
                Dim LetterCounter As Integer
                LetterCounter = 0
                ' Each option gets a merged 5-column block, with CellOffset stepping by 5: option
                ' 1 in columns 9 to 13, option 2 in 14 to 18, option 3 in 19 to 23. Option 3 lists
                ' code "3" and the third entry of each letter array as accepted inputs for its
                ' prompt.
                For Each BufferUserPrompt As String In BufferValueCorrespondence.UserPrompt
                    PutIntoCalc(sheet2, CentralCellPositionX + 6 + CellOffset, CellPositionY - 1 + ItemCounter, _
                                """" + CStr(LetterCounter + 1) + """ ή """ + SmallLetters(LetterCounter) + """ ή """ + BigLetters(LetterCounter) + """ ή """ + _
                                SmallGrLetters(LetterCounter) + """ ή """ + BigGrLetters(LetterCounter) + """ ή """ + _
                                SmallLatin(LetterCounter) + """ ή """ + BigLatin(LetterCounter) + """ για την επιλογή " + BufferUserPrompt, 1, 0)

                    sheet2.getCellRangeByPosition(CentralCellPositionX + 6 + CellOffset, CellPositionY - 1 + ItemCounter, CentralCellPositionX + 6 + CellOffset + 4, CellPositionY - 1 + ItemCounter).merge(True)
                    CellOffset = CellOffset + 5
                    LetterCounter = LetterCounter + 1
                Next
            End If

            ItemCounter = ItemCounter + 1
            ' QuestionCounter ends equal to the item count and sizes every row range used in
            ' validation and scoring.
            QuestionCounter = QuestionCounter + 1
        Next

        CellPositionY = CellPositionY + BufferScale.ItemOrderOfAppearance.Count

        'Number the answer columns
        Dim count As Integer
        count = 0

        ' Writes respondent numbers 1 to 50 into row 7, columns 3 to 52; the body runs before the
        ' test, so count ends at 50.
        Do
            PutIntoCalc(sheet1, CentralCellPositionX + count, CentralCellPositionY - 2, count + 1, 2, 0)
            count = count + 1
        Loop While count <= 49

        oCalcDocument.unlockControllers()
        Dim RowCounter As Integer
        'Fix the contents of the main part
        If MyMessageBox(StringsRepository.txtDoNotCloseThisWindow, _
            StringsRepository.txtInsertDataToSheet, StringsRepository.btnSubmitText, StringsRepository.btnAbortText, 1.0F, 0, 1) = Windows.Forms.DialogResult.Yes Then
            Dim MaxCollumsFound As Integer
            Try
                ' CountAnswers is given the first answer column and the rows from
                ' CentralCellPositionY - 1 to CentralCellPositionY + QuestionCounter - 1, and its
                ' result sets how many respondent columns are read. A failure is shown and the
                ' method returns.
                MaxCollumsFound = CountAnswers(oCalcDocument, sheet1, CentralCellPositionX, CentralCellPositionY - 1, CentralCellPositionY + QuestionCounter - 1)
            Catch Ex As Exception
                MyMessageBox(Ex.Message, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
                Exit Sub
            End Try
            Dim TemporaryLocation As Object
            Dim ColumnCounter As Integer
            Dim BufferDataArray As Object
            Dim CellItem As String
            Dim BufferCell As Object

            'Get the range just build
            TemporaryLocation = sheet1.getCellRangebyPosition(CentralCellPositionX, CentralCellPositionY - 1, CentralCellPositionX + MaxCollumsFound, CentralCellPositionY + QuestionCounter - 1)
            'Change it into a 2-dimensional array
            BufferDataArray = TemporaryLocation.getDataArray()

            ' The checks below expect each cell, after CStr, to read as a whole number from 0 to
            ' 11.
            ChangeCellZoneIntoNumbers(BufferDataArray, MaxCollumsFound, QuestionCounter)

            Dim AllCellsValid As Boolean
            AllCellsValid = True

            ' The loop repeats until a full pass finds no invalid cell or the user aborts; each
            ' retry re-reads the sheet, so corrections made in Calc are picked up.
            Do
                'Erase all the Back colors, red-yellow.
                For ColumnCounter = 1 To MaxCollumsFound
                    For RowCounter = 1 To QuestionCounter
                        BufferCell = sheet1.getCellByPosition(CentralCellPositionX + ColumnCounter - 1, CentralCellPositionY + RowCounter - 2)
                        BufferCell.CellBackColor = RGB(250, 250, 250)
                    Next
                Next

                AllCellsValid = True
                'Check for non-numbers inserted in cells or non-valid  inserted values in cells
                For RowCounter = 1 To MaxCollumsFound
                    For ColumnCounter = 1 To QuestionCounter
                        CellItem = CStr(BufferDataArray((ColumnCounter - 1))((RowCounter - 1)))

                        ' Text other than 0 to 11 is marked in RGB(200,200,0). Exit For then
                        ' leaves the question loop, so in one pass only the first such cell of a
                        ' respondent column is marked, and the range check is skipped for it.
                        If CellItem = "0" Or CellItem = "1" Or CellItem = "2" Or CellItem = "3" Or CellItem = "4" Or CellItem = "5" Or CellItem = "6" Or _
                           CellItem = "7" Or CellItem = "8" Or CellItem = "9" Or CellItem = "10" Or CellItem = "11" Then
                            'OK
                        Else
                            BufferCell = sheet1.getCellByPosition(CentralCellPositionX + RowCounter - 1, CentralCellPositionY + ColumnCounter - 2)
                            BufferCell.CellBackColor = RGB(200, 200, 0)
                            AllCellsValid = False
                            Exit For
                        End If

                        ' A numeric code must not exceed the option count of that item's set: with
                        ' 4 options, 0 to 4 pass and 5 is marked. An open question's empty set has
                        ' 0 options, so only 0 passes.
                        If (BufferDataArray(ColumnCounter - 1)(RowCounter - 1) < 0) _
                        Or (BufferDataArray(ColumnCounter - 1)(RowCounter - 1) > ValueCorrespondenceOfEachItem.Item(ColumnCounter - 1).Values.Count) Then
                            BufferCell = sheet1.getCellByPosition(CentralCellPositionX + RowCounter - 1, CentralCellPositionY + ColumnCounter - 2)
                            BufferCell.CellBackColor = RGB(200, 200, 0)
                            AllCellsValid = False
                        End If
                    Next
                Next

                'Display the MessageBox
                If Not AllCellsValid Then
                    If MyMessageBox(StringsRepository.txtNoValidCellsPleaseCorrect, _
                        StringsRepository.txtNoValidCells, StringsRepository.btnSubmitText, StringsRepository.btnAbortText, 1.0F, 0, 0) = Windows.Forms.DialogResult.Yes Then
                        ' On Submit, the count and the data are read again before the next pass;
                        ' Abort closes the document without storing it.
                        MaxCollumsFound = CountAnswers(oCalcDocument, sheet1, CentralCellPositionX, CentralCellPositionY - 1, CentralCellPositionY + QuestionCounter - 1)

                        'Get the range just build
                        TemporaryLocation = sheet1.getCellRangebyPosition(CentralCellPositionX, CentralCellPositionY - 1, CentralCellPositionX + MaxCollumsFound, CentralCellPositionY + QuestionCounter - 1)
                        'Change it into a 2-dimensional array
                        BufferDataArray = TemporaryLocation.getDataArray()

                        ChangeCellZoneIntoNumbers(BufferDataArray, MaxCollumsFound, QuestionCounter)
                    Else
                        oCalcDocument.Close(True)
                        Exit Sub
                    End If
                End If
            Loop Until AllCellsValid

            ' Indices 1 to MaxCollumsFound hold one total per respondent, and index 0 is not used.
            Dim ResultsArray(MaxCollumsFound) As Integer
            Dim Total As Integer

            For RowCounter = 1 To MaxCollumsFound
                Total = 0
                For ColumnCounter = 1 To QuestionCounter
                    ' A code of 0 adds nothing, and a code of k adds the k-th entry of that item's
                    ' Values. With Values 4, 3, 2, 1, a code of 1 adds 4 and a code of 4 adds 1.
                    If BufferDataArray((ColumnCounter - 1))((RowCounter - 1)) > 0 Then
                        Total = Total + ValueCorrespondenceOfEachItem.Item(ColumnCounter - 1).Values.Item(BufferDataArray((ColumnCounter - 1))((RowCounter - 1)) - 1)
                    End If
                Next
                ResultsArray(RowCounter) = Total
            Next

            'Declare the totals
            sheet1.getCellRangeByPosition(CentralCellPositionX - 3, CentralCellPositionY + QuestionCounter, CentralCellPositionX - 1, CentralCellPositionY + QuestionCounter).merge(True)
            PutIntoCalc(sheet1, CentralCellPositionX - 3, CentralCellPositionY + QuestionCounter, StringsRepository.txtTotalScore, 1, 0)

            'Passing the results into the Calc
            For RowCounter = 1 To MaxCollumsFound
                ' Respondent r's total lands in column 2 + r, directly under that respondent's
                ' answers.
                PutIntoCalc(sheet1, CentralCellPositionX + RowCounter - 1, CentralCellPositionY + QuestionCounter, ResultsArray(RowCounter), 2, 0)
            Next
            Dim StandardFilename As String
            StandardFilename = WorkingDirectory + "/" + BufferScale.Name + ".ods"
            Dim FileName_String As String
            FileName_String = StandardFilename
            PrepareFileNameForCalcUse(FileName_String)
            FileName_String = "file:///" & FileName_String
            oCalcDocument.storeToURL(FileName_String, NoProperties)
            MyMessageBox(StringsRepository.txtFinalCalcMessage + StandardFilename + StringsRepository.txtDot + _
                StringsRepository.txtYouMayLaterChange, StringsRepository.txtCalcFinish, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
            SetInfoLabelText(StringsRepository.txtFinalCalcMessageShort, False)
            ' The document is closed only after storeToURL has returned.
            oCalcDocument.Close(True)
        Else
            oCalcDocument.Close(True)
            Exit Sub
        End If
    End Sub

End Class
