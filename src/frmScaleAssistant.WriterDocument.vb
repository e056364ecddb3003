' Builds a Writer document from a scale through LibreOffice/OpenOffice UNO automation, plus two
' helpers for Calc. CreateUniqueWriterDocumentFromScale checks the registry for an installation,
' connects, and calls MakeWriterDocumentFromScale, then disconnects. That method opens a blank
' Writer document and writes the scale title, a name and date line, each item with its answer
' choices or solution, and a closing line. All text passes through PrintLineToFile, which cuts out
' every $$…$$ span and hands it to CreateFormula to become an embedded formula object. One text
' cursor, created once per document, is shared by every insertion, so content appears in call
' order.
Option Strict Off
Option Explicit On

Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PrintLineToFile reads this flag: while it is True, a request for a new line is ignored and
    ''' no line feed is appended.
    ''' </summary>
    Private PartOfLine As Boolean

    Public Const IdNewValueCorrespondenceOption6 As Integer = 12

    'InnerCodeOfScale stores the value of the scale that is about to be launched
    Public InnerCodeOfScale As Integer
    'Cellcolor is used in PutIntoCalc
#Region "RegardingLibreOffice"


    'They are functions dealing with the LibreOffice Automation.

    Private Sub PrintLineToFile(ByVal StringToAnalyze As Object, ByVal NewLine As Object, ByVal objCoreReflection As Object, ByVal myDoc As Object, ByVal objText As Object, ByVal objCursor As Object, ByVal dummyArray As Object, ByVal FontWeight As Integer, ByVal Align As Integer)
        '¡Caution! This procedure is recursive! It calls itself in order to call the procedure which creates formulas!

        'FontWeight can take the values: 200, bold
        '                                150 Semibold
        '                                100 Normal
        Dim FormulaText As String
        Dim TextBeforeFormula As String
        Dim FormulaStart As Integer
        Dim FormulaEnd As Integer
        Dim Rest As String

        'Set the properties of the objText.
        objCursor.CharWeight = FontWeight
        objCursor.ParaAdjust = Align

        'While there are calculations to be made, recall the procedure.
        If InStr(StringToAnalyze, "$$") = 0 Then
            If NewLine And Not PartOfLine Then
                objText.insertString(objCursor, StringToAnalyze & vbLf, False)
            Else
                objText.insertString(objCursor, StringToAnalyze, False)
            End If
        Else
            FormulaStart = InStr(StringToAnalyze, "$$") + 2
            FormulaEnd = InStr(FormulaStart, StringToAnalyze, "$$")
            ' An opening "$$" with no closing "$$" ends the call, and nothing from this piece is
            ' inserted.
            If FormulaEnd = 0 Then Exit Sub
            ' The text before the first "$$": for "ab$$x$$c" FormulaStart is 5 and
            ' TextBeforeFormula is "ab".
            TextBeforeFormula = Mid(StringToAnalyze, 1, FormulaStart - 3)
            objText.insertString(objCursor, TextBeforeFormula, False)
            ' Text between the markers becomes the formula; for "ab$$x$$c", FormulaStart is 5,
            ' FormulaEnd is 6 and the formula is Mid(s, 5, 1) = "x".
            FormulaText = Mid(StringToAnalyze, FormulaStart, FormulaEnd - FormulaStart)
            Call CreateFormula(FormulaText, objCoreReflection, myDoc, objText, objCursor, dummyArray)
            ' Mid tolerates a length past the end; for "ab$$x$$c", Len is 8 and FormulaEnd is 6,
            ' so Mid(s, 8, 2) gives "c". A formula at the very end leaves an empty Rest, and the
            ' recursive call still adds the line feed.
            Rest = Mid(StringToAnalyze, FormulaEnd + 2, Len(StringToAnalyze) - FormulaEnd)
            ' The text after the formula goes through the same procedure, so a line may hold
            ' several formulas. The remainder keeps NewLine, so the line feed asked for follows
            ' the last piece of the line.
            PrintLineToFile(Rest, NewLine, objCoreReflection, myDoc, objText, objCursor, dummyArray, FontWeight, Align)


        End If

    End Sub

    ''' <summary>
    ''' Inserts one formula at the shared cursor as an embedded object whose Formula property is set
    ''' to the text taken from between the "$$" markers.
    ''' </summary>
    Private Sub CreateFormula(ByVal Formula, ByVal objCoreReflection, ByVal objDocument, ByVal objText, ByVal objCursor, ByVal dummyArray)
        Dim objTextEmbeddedObject, objOLEMathChart
        objTextEmbeddedObject = New Object
        objOLEMathChart = New Object

        ' The cursor is reduced to one insertion point at its end before a paragraph is appended
        ' and the object is inserted there.
        objCursor.collapseToEnd()
        objText.appendParagraph(dummyArray)

        objTextEmbeddedObject = objDocument.createInstance("com.sun.star.text.TextEmbeddedObject")
        ' The class id chosen here gives an embedded object whose Formula property is assigned at
        ' the end of this method.
        objTextEmbeddedObject.CLSID = "078B7ABA-54FC-457F-8551-6147e776a997"

        ' Enum values are looked up by their full UNO names through the reflection service passed
        ' in from MakeWriterDocumentFromScale; AS_CHARACTER keeps the object inline within the
        ' text.
        objTextEmbeddedObject.TextWrap = objCoreReflection.getByHierarchicalName("com.sun.star.text.WrapTextMode.PARALLEL")
        objTextEmbeddedObject.AnchorType = objCoreReflection.getByHierarchicalName("com.sun.star.text.TextContentAnchorType.AS_CHARACTER")

        objText.insertTextContent(objCursor, objTextEmbeddedObject, False)

        ' The formula text is written into the embedded object, which is fetched from the content
        ' after it has been inserted.
        objOLEMathChart = objTextEmbeddedObject.getEmbeddedObject()
        objOLEMathChart.Formula = Formula
    End Sub

    ''' <summary>
    ''' The parameter has the same name as the public field and hides it within this method; only
    ''' the value passed in selects the scale.
    ''' </summary>
    Private Sub MakeWriterDocumentFromScale(ByVal InnerCodeOfScale As Integer)
        Dim objServiceManager As Object
        Dim objCoreReflection As Object
        Dim objDocument As Object
        Dim objText As Object
        Dim objCursor As Object
        objDocument = New Object
        objText = New Object
        objCursor = New Object
        objServiceManager = New Object
        objCoreReflection = New Object
        Dim QuestionNo As Integer
        Dim Record As Integer

        Dim Answers(0 To 11) As String
        Dim QuestionID As String = ""
        Dim SeparatorOfQuestionNoFromQuestion As String = ". "
        Dim bPartOfLine As Boolean = False


        ' LoadAnswers fills the twelve labels written before each answer choice, which are indexed
        ' by Record further down.
        LoadAnswers(Answers)

        Dim CurrentValueCorrespondence As clsValueCorrespondence
        Dim CurrentItem As clsItem
        ' The reflection service taken from this COM service manager is used only for the enum
        ' lookups in CreateFormula. The document itself is opened through OOoTools.StarDesktop.
        objServiceManager = CreateObject("com.sun.star.ServiceManager")
        objCoreReflection = objServiceManager.createInstance("com.sun.star.reflection.CoreReflection")

        Try
            ' "private:factory/swriter" with target "_blank" opens a new empty Writer document in
            ' a new frame.
            objDocument = OOoTools.StarDesktop.loadComponentFromURL(
                "private:factory/swriter", "_blank", 0,
                OOoTools.dummyArray()
                )
        Catch e As Exception
            Call MyMessageBox(StringsRepository.txtCanNotStartWriterPleaseCheckLibreOfficeInstallation,
                              StringsRepository.txtRunTimeError,
                              StringsRepository.btnOKText,
                              StringsRepository.btnAbortText,
                              1.0F, 0, 0)
            ' Without a document there is nothing to write to, so the method leaves once the
            ' message has been shown.
            Exit Sub
        End Try

        objText = objDocument.Text
        ' This one cursor is passed to every later call, so all text and formulas are appended in
        ' the order the calls are made.
        objCursor = objText.createTextCursor()

        Dim currentScale As New clsScale
        currentScale = ActiveScales(FindScalePositionInActiveListFromInnerCode(InnerCodeOfScale))

        'Print the name of the Scale

        PrintLineToFile(StringsRepository.txtWriteDownAnswersForTheScale + currentScale.Name, ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 150, 0)
        PrintLineToFile(" ", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)

        'Print the name, the date of revision and a few empty lines

        PrintLineToFile(StringsRepository.txtFullUserNamedd _
                        + "                                                                                        " _
                        + StringsRepository.txtDatedd _
                        + Now.Day.ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString, ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 150, 0)

        PrintLineToFile(" ", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)

        ' ItemOrderOfAppearance holds item inner codes, and each code is resolved to its item in
        ' ActiveItems.
        For QuestionNo = 0 To currentScale.ItemOrderOfAppearance.Count - 1
            'Print the exercise number and the question
            CurrentItem = ActiveItems(FindItemPositionInActiveListFromInnerCode(currentScale.ItemOrderOfAppearance(QuestionNo)))
            CurrentValueCorrespondence = New clsValueCorrespondence
            'Firstly, check if the current item is a question or an exercise
            If CurrentItem.ValueCorrespondence <> NullValueCorrespondenceInnerCode Then
                CurrentValueCorrespondence = ActiveValueCorrespondences(FindValueCorrespondencePositionInActiveListFromInnerCode(CurrentItem.ValueCorrespondence))
                QuestionID = StringsRepository.txtExercise
            Else
                QuestionID = StringsRepository.txtQuestion
            End If
            ' DoNotChangeLine keeps the prompt's line open, so the answer choices or the line
            ' break that follow decide where the line ends.
            PrintLineToFile(QuestionID + (QuestionNo + 1).ToString + "η " + SeparatorOfQuestionNoFromQuestion + CurrentItem.Prompt, DoNotChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
            If CurrentItem.ValueCorrespondence <> NullValueCorrespondenceInnerCode Then
                ' Any layout code other than 1, 2 or 3 is treated as 1.
                If CurrentValueCorrespondence.HowToAppearInWebPage <> 1 And CurrentValueCorrespondence.HowToAppearInWebPage <> 2 And CurrentValueCorrespondence.HowToAppearInWebPage <> 3 Then
                    CurrentValueCorrespondence.HowToAppearInWebPage = 1
                End If
                ' bPartOfLine marks that the prompt line is still open. Modes 2 and 3 insert one
                ' break before their first choice and clear it, so the break is never repeated. In
                ' mode 2 with three prompts, the output is the prompt, a line feed, then "A x B y
                ' C z " on one line.
                bPartOfLine = True
                For Record = 0 To CurrentValueCorrespondence.UserPrompt.Count - 1
                    'Print Prompt -> UserPrompt
                    If CurrentValueCorrespondence.HowToAppearInWebPage = 1 Then
                        ' In mode 1 every choice stays on the prompt's own line, each followed by
                        ' a space.
                        PrintLineToFile(Answers(Record) & CurrentValueCorrespondence.UserPrompt(Record) + " ", DoNotChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                    ElseIf CurrentValueCorrespondence.HowToAppearInWebPage = 2 And bPartOfLine Then
                        PrintLineToFile("", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                        PrintLineToFile(Answers(Record) & CurrentValueCorrespondence.UserPrompt(Record) + " ", DoNotChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                        bPartOfLine = False
                    ElseIf CurrentValueCorrespondence.HowToAppearInWebPage = 2 And Not bPartOfLine Then
                        PrintLineToFile(Answers(Record) & CurrentValueCorrespondence.UserPrompt(Record) + " ", DoNotChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                    ElseIf CurrentValueCorrespondence.HowToAppearInWebPage = 3 Then
                        If bPartOfLine Then
                            PrintLineToFile("", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                            bPartOfLine = False
                        End If
                        ' In mode 3 each choice is printed with ChangeLine, so every choice gets
                        ' its own line.
                        PrintLineToFile(Answers(Record) & CurrentValueCorrespondence.UserPrompt(Record) + " ", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                    End If

                Next Record
            Else
                ' Items without answer choices end their prompt line here.
                PrintLineToFile(" ", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
            End If
            ' A hint or solution is printed only for items without answer choices, and only when
            ' it is not blank, after an empty line.
            If CurrentItem.ValueCorrespondence = NullValueCorrespondenceInnerCode And Trim(CurrentItem.Solution).Length > 0 Then
                PrintLineToFile(" ", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
                PrintLineToFile(StringsRepository.txtHintOrSolutiondd + CurrentItem.Solution, ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
            End If
            PrintLineToFile(" ", ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 0)
        Next QuestionNo


        ' Control character 0 is PARAGRAPH_BREAK, and the Align value 3 on the next line is CENTER
        ' in ParagraphAdjust, so the closing line sits in its own centred paragraph.
        objText.insertControlCharacter(objCursor, 0, False)
        PrintLineToFile(StringsRepository.txtBestWishes, ChangeLine, objCoreReflection, objDocument, objText, objCursor, OOoTools.dummyArray(), 100, 3)
        objText.insertControlCharacter(objCursor, 0, False)

    End Sub

    Private Function LibreOfficeIsNotPresent() As Boolean

        ' The key is opened read-only. Using accepts Nothing, so a missing key simply makes the
        ' function return True.
        Using LibreOfficeKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\LibreOffice", False)
            Return IsNothing(LibreOfficeKey)
        End Using

    End Function

    Private Function OpenOfficeIsNotPresent() As Boolean

        Using OpenOfficeKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\OpenOffice.org", False)
            Return IsNothing(OpenOfficeKey)
        End Using

    End Function

    Public Sub CreateUniqueWriterDocumentFromScale(ByVal InnerCodeOfScale As Integer)

        ' The message is shown only when neither the LibreOffice key nor the OpenOffice key exists
        ' under the current user.
        If LibreOfficeIsNotPresent() And OpenOfficeIsNotPresent() Then
            Call MyMessageBox(StringsRepository.txtWhatToSayIfLibreOfficeIsNotPresent, StringsRepository.txtProblemWithWriter, StringsRepository.btnOKText, StringsRepository.btnAbortText, 1.0F, 0, 0)
            Exit Sub
        End If

        OOoTools.ConnectOpenOffice()
        MakeWriterDocumentFromScale(InnerCodeOfScale)
        ' This line is reached even when MakeWriterDocumentFromScale leaves early because Writer
        ' could not start.
        OOoTools.DisconnectOpenOffice(False)

    End Sub

    ''' <summary>
    ''' Replaces each backslash with a forward slash, one per pass, until InStr finds none. For
    ''' example, "C:\a\b.ods" becomes "C:/a/b.ods" after two passes. A name without backslashes is
    ''' returned unchanged.
    ''' </summary>
    Private Sub PrepareFileNameForCalcUse(ByRef FileNameToChange As String)
        Dim BackslashPosition As Integer
        Dim LeftPart As String
        Dim RightPart As String
        Dim repeat As Boolean = True
        Do

            BackslashPosition = InStr(FileNameToChange, "\")
            If BackslashPosition = 0 Then
                repeat = False
            Else
                LeftPart = Mid(FileNameToChange, 1, BackslashPosition - 1)
                RightPart = Mid(FileNameToChange, BackslashPosition + 1)
                FileNameToChange = LeftPart & "/" & RightPart
            End If
        Loop Until repeat = False
    End Sub

    ''' <summary>
    ''' Writes Text into the cell at column X and row Y, both zero-based, then sets its orientation,
    ''' horizontal justification and the shared Cellcolor background.
    ''' </summary>
    Private Sub PutIntoCalc(ByVal Sheet, ByVal X, ByVal Y, ByVal Text, ByVal HoriJustify, Optional ByVal CellOrientation = 0)
        Dim Cell
        ' Any failure, such as a position outside the sheet, skips the assignments that remain and
        ' is swallowed, so the caller receives no signal.
        Try
            Cell = Sheet.getCellByPosition(X, Y)
            Cell.String = Text
            Cell.Orientation = CellOrientation
            Cell.HoriJustify = HoriJustify
            Cell.CellBackColor = Cellcolor
        Catch e As Exception
        End Try
    End Sub

#End Region

End Class
