' Builds a LibreOffice Calc sheet through UNO automation for entering many items at once, waits
' while the user fills it in, then validates the rows and turns them into items, value
' correspondences and a new scale. The sheet is created and laid out first, then a dialog blocks
' until the user submits. A validation loop recolours bad cells and re-reads the range until every
' check passes or the user aborts. Only after that are the shared ActiveValueCorrespondences,
' ActiveItems and ActiveScales lists extended, the environment saved, and the document stored as
' an .ods file in WorkingDirectory and closed.
Partial Public Class frmScaleAssistant

    Inherits System.Windows.Forms.Form

#Region "Routines"
    ''' <summary>
    ''' Runs the whole round trip in one call; the submit dialog is what keeps the method waiting
    ''' while the user types into Calc.
    ''' </summary>
    Sub PrepareCalcDocumentForMassiveItemIntroduction()

        Dim objServiceManager As Object
        Dim objDesktop As Object

        Dim objDocument As Object
        Dim objSheet As Object
        Dim objArgs(-1) As Object

        Dim oCell As Object

        Dim ItemPromptColumn As Integer
        Dim ItemPromptRow As Integer

        ' These are zero-based UNO coordinates: the first item row is sheet row 9 (the tenth row)
        ' and column 3 is D. Every other position is an offset from these two, so changing them
        ' moves both the layout and the read-back range.
        ItemPromptColumn = 3
        ItemPromptRow = 9

        ' Every member used on these late-bound COM objects is resolved at run time, so a
        ' misspelled UNO member fails only when that line runs.
        objServiceManager = CreateObject("com.sun.star.ServiceManager")
        objDesktop = objServiceManager.createInstance("com.sun.star.frame.Desktop")

        Try
            ' Loading the scalc factory URL into a "_blank" frame opens a new empty spreadsheet;
            ' if that throws, the error is shown and nothing else runs.
            objDocument = objDesktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, objArgs)
        Catch ex As Exception
            MyMessageBox(StringsRepository.txtCanNotStartCalcPleaseCheckLibreOfficeInstallation, StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
            Return
        End Try

        ' A new document with a single sheet gets a second one, and sheet 0 becomes the data sheet
        ' either way.
        If objDocument.Sheets.Count = 1 Then
            objSheet = objDocument.createInstance("com.sun.star.sheet.Spreadsheet")
            objDocument.Sheets.insertByName(StringsRepository.txtNewSheet, objSheet)
        End If

        objSheet = objDocument.Sheets.getByIndex(0)
        objSheet.Name = StringsRepository.txtData
        ' View updates stay suspended during the formatting below, and this call must be matched
        ' by unlockControllers further down.
        objDocument.lockControllers()
        objSheet.VertJustify = 2
        objSheet.HoriJustify = 2
        objSheet.CharHeight = 11

        objSheet.Rows.CellBackColor = RGB(255, 255, 255)

        ' UNO widths are in hundredths of a millimetre, so every column is 50 mm wide.
        objSheet.Columns.Width = 5000

        PutIntoCalc(objSheet, 0, 3, "Οδηγίες : Σε κάθε μία γραμμή καταχωρήστε την εκφώνηση και τις πιθανές αποκρίσεις μαζί με τον αντίστοιχο βαθμό της κάθε μίας απόκρισης. Καταχωρήστε από 2 έως και 10 πιθανές αποκρίσεις και μετά επιλέξτε ""Υποβολή"" στο παράθυρο του Θεμάτογράφου που περιμένει για την ανάγνωση των δεδομένων!", 1, 0)
        ' Row 3 is merged from column 0 to column 52, so the instruction text spans the sheet.
        objSheet.getCellRangeByPosition(0, 3, ItemPromptColumn + 49, 3).merge(True)
        PutIntoCalc(objSheet, ItemPromptColumn - 2, ItemPromptRow - 1, "Εκφώνηση", 2, 0)
        PutIntoCalc(objSheet, ItemPromptColumn - 3, ItemPromptRow - 1, "αα", 2, 0)
        ' Column 0 gets serial numbers 1 to 100 in rows 9 to 108; an empty prompt is later flagged
        ' on this serial cell.
        For i As Integer = 1 To 100
            PutIntoCalc(objSheet, ItemPromptColumn - 3, ItemPromptRow + i - 1, i, 2, 0)
        Next

        ' Choice j sits in column 2j and its score in column 2j+1, so j=1 uses columns 2 and 3 (C,
        ' D) and j=10 uses columns 20 and 21 (U, V).
        For j As Integer = 1 To 10
            PutIntoCalc(objSheet, ItemPromptColumn - 3 + 2 * j, ItemPromptRow - 1, "Επιλογή " & j & "η", 2, 0)
            PutIntoCalc(objSheet, ItemPromptColumn - 3 + 2 * j + 1, ItemPromptRow - 1, "Βαθμός " & j & "ος", 2, 0)
        Next

        PutIntoCalc(objSheet, ItemPromptColumn, ItemPromptRow - 2, "Απαντήσεις", 2, 0)
        objSheet.getCellRangeByPosition(ItemPromptColumn, ItemPromptRow - 2, ItemPromptColumn + 49, ItemPromptRow - 2).merge(True)
        objSheet.getCellRangeByPosition(0, ItemPromptRow - 2, ItemPromptColumn - 1, ItemPromptRow - 2).CellBackColor = Cellcolor
        objDocument.unlockControllers()

        LoadLetters()

        ' Yes means the user has filled the sheet; any other answer closes the document unread.
        If MyMessageBox(StringsRepository.txtDoNotCloseThisWindowBeforeItemIntroduction, StringsRepository.txtInsertItemPromptToSheet, StringsRepository.btnSubmitText, StringsRepository.btnAbortText, 1.0F, 0, 1) = DialogResult.Yes Then
            Dim NumOfRows As Integer
            Dim DataArray As Object
            Dim AllCellsValid As Boolean

            Try
                ' The range covers columns 1 to 22 from row 9, so in each data row index 0 is the
                ' prompt, index 2j-1 is choice j and index 2j is score j. Its bottom row is
                ' 9+NumOfRows, one past the counted rows, and the loops below read only the first
                ' NumOfRows.
                NumOfRows = CountItems(objDocument, objSheet, ItemPromptRow, ItemPromptColumn - 2, ItemPromptColumn + 19)
                DataArray = objSheet.getCellRangebyPosition(ItemPromptColumn - 2, ItemPromptRow, ItemPromptColumn + 19, ItemPromptRow + NumOfRows)
            Catch ex As Exception
                ' If counting or reading the range throws, the method returns before any
                ' validation.
                Return
            End Try

            ' getDataArray returns one array per sheet row, so entries are addressed as
            ' DataArray(row)(column offset).
            DataArray = DataArray.getDataArray

            AllCellsValid = True

            ' AllCellsValid stays True only when no check flags a cell. The sheet is re-read and
            ' checked again until a pass flags nothing, or the user aborts and the document
            ' closes.
            Do
                ' This is reset on every pass, so a cell the user has corrected no longer fails
                ' the loop.
                AllCellsValid = True

                ' Columns 0 to 21 of the counted rows are repainted light grey, clearing the
                ' previous pass's highlights before the checks recolour any cell that still fails.
                For j As Integer = 0 To 21
                    For i As Integer = 1 To NumOfRows
                        oCell = objSheet.getCellByPosition(ItemPromptColumn + j - 3, ItemPromptRow + i - 1)
                        oCell.CellBackColor = RGB(250, 250, 250)
                    Next
                Next

                Dim Prompt As String
                For i As Integer = 1 To NumOfRows
                    Prompt = DataArray(i - 1)(0)
                    ' A prompt of only spaces counts as empty; the flag goes on the serial cell in
                    ' column 0, not on the prompt cell.
                    If Len(Trim(Prompt)) = 0 Then
                        oCell = objSheet.getCellByPosition(ItemPromptColumn - 3, ItemPromptRow + i - 1)
                        oCell.CellBackColor = RGB(200, 200, 0)
                        AllCellsValid = False
                    End If
                Next

                Dim VarZeroOrGreater As String

                ' j runs 3, 5, ..., 21, so index j-1 is each score (2 to 20) and the cell painted
                ' is column j. Every character must be 0-9: an empty score passes, while "-1",
                ' "2.5" or a space fails.
                For j As Integer = 3 To 21 Step 2
                    For i As Integer = 1 To NumOfRows
                        VarZeroOrGreater = DataArray(i - 1)(j - 1)

                        For k As Integer = 0 To VarZeroOrGreater.Length - 1
                            Dim c As Char = VarZeroOrGreater(k)
                            If (Not c = "0") And (Not c = "1") And (Not c = "2") And (Not c = "3") And (Not c = "4") And (Not c = "5") And (Not c = "6") And (Not c = "7") And (Not c = "8") And (Not c = "9") Then
                                oCell = objSheet.getCellByPosition(ItemPromptColumn + j - 3, ItemPromptRow + i - 1)
                                oCell.CellBackColor = RGB(200, 200, 0)
                                AllCellsValid = False
                            End If
                        Next
                    Next
                Next

                ' This flags a score without a choice by painting the choice cell in column j-1.
                ' Len counts spaces, so a choice of one space is not treated as empty here.
                For j As Integer = 3 To 21 Step 2
                    For i As Integer = 1 To NumOfRows
                        Dim ChoiceText As String
                        Dim ScoreText As String

                        ScoreText = DataArray(i - 1)(j - 1)
                        ChoiceText = DataArray(i - 1)(j - 2)

                        If Len(ChoiceText) = 0 And Len(ScoreText) > 0 Then
                            oCell = objSheet.getCellByPosition(ItemPromptColumn + j - 4, ItemPromptRow + i - 1)
                            oCell.CellBackColor = RGB(200, 200, 0)
                            AllCellsValid = False
                        End If
                    Next
                Next

                ' This is the mirror check: j runs 2 to 20, index j-1 is choice j/2 and index j is
                ' its score, and a choice with no score paints the score cell in column j+1.
                ' Together with the previous check it keeps choices and scores paired.
                For j As Integer = 2 To 20 Step 2
                    For i As Integer = 1 To NumOfRows
                        Dim ChoiceText As String
                        Dim ScoreText As String

                        ChoiceText = DataArray(i - 1)(j - 1)
                        ScoreText = DataArray(i - 1)(j)

                        If Len(ChoiceText) > 0 And Len(ScoreText) = 0 Then
                            oCell = objSheet.getCellByPosition(ItemPromptColumn + j - 2, ItemPromptRow + i - 1)
                            oCell.CellBackColor = RGB(200, 200, 0)
                            AllCellsValid = False
                        End If
                    Next
                Next

                If Not AllCellsValid Then

                    ' Yes re-counts and re-reads the sheet, and the loop then checks again; any
                    ' other answer closes the document and ends the method before the active lists
                    ' are touched.
                    If MyMessageBox(StringsRepository.txtNoValidCellsPleaseCorrect, StringsRepository.txtNoValidCells, StringsRepository.btnSubmitText, StringsRepository.btnAbortText, 1.0F, 0, 0) = DialogResult.Yes Then
                        NumOfRows = CountItems(objDocument, objSheet, ItemPromptRow, ItemPromptColumn - 2, ItemPromptColumn + 19)
                        DataArray = objSheet.getCellRangebyPosition(ItemPromptColumn - 2, ItemPromptRow, ItemPromptColumn + 19, ItemPromptRow + NumOfRows)
                        DataArray = DataArray.getDataArray
                    Else
                        objDocument.Close(True)
                        Exit Sub

                    End If

                End If

            Loop Until AllCellsValid

            'DataArray now contains the relevant cell values that were filled in by the user

            Dim ItemOrderOfAppearance As New List(Of Integer)


            Dim VC As clsValueCorrespondence


            ' Each validated row gives one item and one value correspondence; when NumOfRows is
            ' zero nothing is added and the scale below stays empty.
            For kk As Integer = 1 To NumOfRows
                VC = New clsValueCorrespondence

                ' jj runs 1 to 19, taking the choice at index jj and the score at jj+1, and empty
                ' ones are skipped. Because half-filled pairs were rejected above, both lists stay
                ' in matching order; choices only in slots 1 and 3, for example, give two-entry
                ' lists.
                For jj As Integer = 1 To 19 Step 2
                    If Len(DataArray(kk - 1)(jj)) > 0 Then
                        VC.UserPrompt.Add(DataArray(kk - 1)(jj))
                    End If
                    If Len(DataArray(kk - 1)(jj + 1)) > 0 Then
                        VC.Values.Add(DataArray(kk - 1)(jj + 1))
                    End If

                Next

                VC.Name = "Calc" & Now.Date

                VC.DateSubmitted = Now
                VC.HowToAppearInWebPage = 1

                Dim ValueCorrespondenceInnerCodeIsNull As Boolean
                Dim ListIndex As Integer
                Dim VCInnerCode As Integer

                ValueCorrespondenceInnerCodeIsNull = True

                ' A row with no scores gets NullValueCorrespondenceInnerCode. Otherwise a new
                ' correspondence gets a code and joins ActiveValueCorrespondences, or, when a
                ' match is found, the code reads ListIndex as its position there and reuses that
                ' code.
                If VC.Values.Count = 0 Then
                    VCInnerCode = NullValueCorrespondenceInnerCode
                Else
                    If VC.Values.Count > 0 And Not VC.AlreadyExistInActiveValueCorrespondenceList(ListIndex, ValueCorrespondenceInnerCodeIsNull) Then
                        VC.SetInnerCode()
                        ActiveValueCorrespondences.Add(VC)
                        VCInnerCode = VC.InnerCode
                    Else
                        If VC.Values.Count > 0 And VC.AlreadyExistInActiveValueCorrespondenceList(ListIndex, ValueCorrespondenceInnerCodeIsNull) Then
                            VCInnerCode = ActiveValueCorrespondences(ListIndex).InnerCode
                        End If
                    End If
                End If

                Dim Item As New clsItem

                Item.Prompt = DataArray(kk - 1)(0)
                Item.ValueCorrespondence = VCInnerCode

                ' Names follow the row number, q1, q2 and so on, and restart at q1 on every run.
                Item.Name = "q" & kk

                Item.DateSubmitted = Now
                Item.Solution = ""

                Dim ItemInnerCodeIsNull As Boolean
                ItemInnerCodeIsNull = True

                ' A new item is coded and added; a matching one contributes the code of
                ' ActiveItems(ListIndex) instead, so the scale refers to it without adding another
                ' entry.
                If Not Item.AlreadyExistInActiveItemList(ListIndex, ItemInnerCodeIsNull) Then
                    Item.SetInnerCode()
                    ItemOrderOfAppearance.Add(Item.InnerCode)
                    ActiveItems.Add(Item)
                Else
                    ItemOrderOfAppearance.Add(ActiveItems(ListIndex).InnerCode)
                End If

            Next

            Dim NewScale As New clsScale

            NewScale.Name = "Calc" & Now.Date

            NewScale.Description = "Περιέχει " & ItemOrderOfAppearance.Count & " ερωτήσεις που υποβλήθηκαν από φύλλο Calc στις " & Now

            NewScale.ItemOrderOfAppearance = ItemOrderOfAppearance
            NewScale.DateSubmitted = Now

            NewScale.SetInnerCode()

            ' The scale is kept only when it has at least one item code, even though it has
            ' already been given an inner code.
            If NewScale.ItemOrderOfAppearance.Count > 0 Then
                ActiveScales.Add(NewScale)
            End If

            InitpnlShowAll()
            CanCloseApplication = False
            ChangeTextOfTheMainWindow()

            ' This is called only after all three active lists have been extended.
            SaveEnviroment()

            SetCounters()

            Dim FileToSaveThisDocumentAs As String

            ' Hour, day, month and year are joined with separators, so runs within the same hour
            ' give the same file name, and only those.
            FileToSaveThisDocumentAs = WorkingDirectory & "\Calc" & Now.Hour & "_" & Now.Day & "_" & Now.Month & "_" & Now.Year & ".ods"

            Dim ChangedFileNameIfNecessary As String
            ChangedFileNameIfNecessary = FileToSaveThisDocumentAs

            PrepareFileNameForCalcUse(ChangedFileNameIfNecessary)

            ChangedFileNameIfNecessary = "file:///" & ChangedFileNameIfNecessary

            Try
                ' A failure here is reported as the file being open, and the document is closed in
                ' either case.
                objDocument.storeToURL(ChangedFileNameIfNecessary, objArgs)
                KeepLogFile(StringsRepository.txtFinalCalcHTMLMessage & FileToSaveThisDocumentAs & StringsRepository.txtDot & StringsRepository.txtYouMayLaterChange)
                SetInfoLabelText(StringsRepository.txtFinalCalcHTMLMessageShort, False)
            Catch ex As Exception
                MyMessageBox("Φαίνεται πως το αρχείο " & FileToSaveThisDocumentAs & " είναι ανοικτό. Κλείστε το και επαναλάβετε τη διαδικασία!", StringsRepository.txtRunTimeError, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
            End Try

            objDocument.Close(True)
        Else
            ' Closing here discards the sheet without reading it.
            objDocument.Close(True)
        End If

    End Sub
#End Region

End Class
