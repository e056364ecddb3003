' Turns imported spreadsheet data and list state into counts and displays for the scale assistant
' form. The counting functions walk the first sheet of a spreadsheet document cell by cell, moving
' a column or row index forward until they meet a fully empty column or row.
' ChangeCellZoneIntoNumbers then turns letter or numeral labels in the block that was read into
' numbers. Prompt checking pairs a symbol search with a count of "$$" markers to decide which
' warning to show. The refresh methods rebuild a ListView from the matching Active list and then
' call SetCounters, so the summary label and button states follow every rebuild.
Option Explicit On
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills six label tables at indexes 0 to 10, so each must hold at least 11 slots. Index k
    ''' holds the label for number k+1 in that series; for example, index 2 holds c, γ, C, Γ, iii
    ''' and III. The Latin letter series goes from i straight to k with no j, which matches the
    ''' labels ChangeCellZoneIntoNumbers accepts.
    ''' </summary>
    Private Sub LoadLetters()
        SmallLetters(0) = "a"
        SmallLetters(1) = "b"
        SmallLetters(2) = "c"
        SmallLetters(3) = "d"
        SmallLetters(4) = "e"
        SmallLetters(5) = "f"
        SmallLetters(6) = "g"
        SmallLetters(7) = "h"
        SmallLetters(8) = "i"
        SmallLetters(9) = "k"
        SmallLetters(10) = "l"
        BigLetters(0) = "A"
        BigLetters(1) = "B"
        BigLetters(2) = "C"
        BigLetters(3) = "D"
        BigLetters(4) = "E"
        BigLetters(5) = "F"
        BigLetters(6) = "G"
        BigLetters(7) = "H"
        BigLetters(8) = "I"
        BigLetters(9) = "K"
        BigLetters(10) = "L"
        SmallGrLetters(0) = "α"
        SmallGrLetters(1) = "β"
        SmallGrLetters(2) = "γ"
        SmallGrLetters(3) = "δ"
        SmallGrLetters(4) = "ε"
        SmallGrLetters(5) = "ζ"
        SmallGrLetters(6) = "η"
        SmallGrLetters(7) = "θ"
        SmallGrLetters(8) = "ι"
        SmallGrLetters(9) = "κ"
        SmallGrLetters(10) = "λ"
        BigGrLetters(0) = "Α"
        BigGrLetters(1) = "Β"
        BigGrLetters(2) = "Γ"
        BigGrLetters(3) = "Δ"
        BigGrLetters(4) = "Ε"
        BigGrLetters(5) = "Ζ"
        BigGrLetters(6) = "Η"
        BigGrLetters(7) = "Θ"
        BigGrLetters(8) = "Ι"
        BigGrLetters(9) = "Κ"
        BigGrLetters(10) = "Λ"
        SmallLatin(0) = "i"
        SmallLatin(1) = "ii"
        SmallLatin(2) = "iii"
        SmallLatin(3) = "iv"
        SmallLatin(4) = "v"
        SmallLatin(5) = "vi"
        SmallLatin(6) = "vii"
        SmallLatin(7) = "viii"
        SmallLatin(8) = "ix"
        SmallLatin(9) = "x"
        SmallLatin(10) = "xi"
        BigLatin(0) = "I"
        BigLatin(1) = "II"
        BigLatin(2) = "III"
        BigLatin(3) = "IV"
        BigLatin(4) = "V"
        BigLatin(5) = "VI"
        BigLatin(6) = "VII"
        BigLatin(7) = "VIII"
        BigLatin(8) = "IX"
        BigLatin(9) = "X"
        BigLatin(10) = "XI"
    End Sub

    ''' <summary>
    ''' Rewrites DataArray in place, where DataArray(j)(i) is item j, answer i. Blank or
    ''' whitespace-only cells become 0. Each other label becomes its place in the a/α/A/Α/i/I
    ''' series, e.g. "c", "Γ" or "iii" gives 3. A label that matches no branch stays as it was.
    ''' </summary>
    Private Sub ChangeCellZoneIntoNumbers(ByRef DataArray As Object, TotalAnswers As Integer,
                                                TotalItems As Integer)
        'when one imports valueCorrespondences from calc sometimes letters are used to describe the letters, like a,b,c or i,ii,iii.
        'we convert them into numbers, 1,2,3, etc       
        For i = 0 To TotalAnswers - 1
            ' The outer loop walks answers and the inner loop walks items, so each cell of the
            ' TotalItems by TotalAnswers block is visited once, with both indexes starting at 0.
            For j = 0 To TotalItems - 1
                Dim TempStr As String = DataArray(j)(i)
                ' Trim is used only for the blank test. The label comparisons below use the
                ' untrimmed text and are case sensitive, so " c" keeps its value while "c" becomes
                ' 3.
                If Trim(DataArray(j)(i)) = "" Then
                    DataArray(j)(i) = 0
                ElseIf TempStr = "a" Or TempStr = "α" Or TempStr = "A" Or
                TempStr = "Α" Or TempStr = "i" Or TempStr = "I" Then
                    DataArray(j)(i) = 1
                ElseIf TempStr = "b" Or TempStr = "β" Or TempStr = "B" Or
                TempStr = "Β" Or TempStr = "ii" Or TempStr = "II" Then
                    DataArray(j)(i) = 2
                ElseIf TempStr = "c" Or TempStr = "γ" Or TempStr = "C" Or
                TempStr = "Γ" Or TempStr = "iii" Or TempStr = "III" Then
                    DataArray(j)(i) = 3
                ElseIf TempStr = "d" Or TempStr = "δ" Or TempStr = "D" Or
                TempStr = "Δ" Or TempStr = "iv" Or TempStr = "IV" Then
                    DataArray(j)(i) = 4
                ElseIf TempStr = "e" Or TempStr = "ε" Or TempStr = "E" Or
                TempStr = "Ε" Or TempStr = "v" Or TempStr = "V" Then
                    DataArray(j)(i) = 5
                ElseIf TempStr = "f" Or TempStr = "ζ" Or TempStr = "F" Or
                TempStr = "Ζ" Or TempStr = "vi" Or TempStr = "VI" Then
                    DataArray(j)(i) = 6
                ElseIf TempStr = "g" Or TempStr = "η" Or TempStr = "G" Or
                TempStr = "Η" Or TempStr = "vii" Or TempStr = "VII" Then
                    DataArray(j)(i) = 7
                ElseIf TempStr = "h" Or TempStr = "θ" Or TempStr = "H" Or
                TempStr = "Θ" Or TempStr = "viii" Or TempStr = "VIII" Then
                    DataArray(j)(i) = 8
                ElseIf TempStr = "i" Or TempStr = "ι" Or TempStr = "I" Or
                TempStr = "Ι" Or TempStr = "ix" Or TempStr = "IX" Then
                    ' "i" and "I" are already caught by the value-1 branch, so this branch is
                    ' reached only by ι, Ι, ix or IX.
                    DataArray(j)(i) = 9
                ElseIf TempStr = "k" Or TempStr = "κ" Or TempStr = "K" Or
                TempStr = "Κ" Or TempStr = "x" Or TempStr = "X" Then
                    DataArray(j)(i) = 10
                ElseIf TempStr = "l" Or TempStr = "λ" Or TempStr = "L" Or
                TempStr = "Λ" Or TempStr = "xi" Or TempStr = "XI" Then
                    DataArray(j)(i) = 11
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Counts adjacent answer columns. Starting at Column_start, it tests one column at a time
    ''' between Row_start and Row_finish and stops at the first column with no filled cell. For
    ''' example, with data in columns 3, 4 and 5 and column 6 empty, a Column_start of 3 gives 3; an
    ''' empty start column gives 0.
    ''' </summary>
    Private Function CountAnswers(oDoc As Object, DataSheet As Object, Column_start As Object,
        Row_start As Object, Row_finish As Object) As Integer
        'returns the total number of answers         
        Dim i As Integer = 0
        Do Until AllEmpty(oDoc, DataSheet, i + Column_start, Row_start, Row_finish) = True
            i += 1
        Loop
        CountAnswers = i
    End Function

    Public Function AllEmpty(oDoc As Object, DataSheet As Object, column As Object, Row_start As Object, Row_finish As Object) As Boolean
        ' The DataSheet argument is replaced by the first sheet of oDoc, so the sheet passed in
        ' has no effect on which cells are read.
        DataSheet = oDoc.Sheets.getByIndex(0)
        AllEmpty = True
        For i As Integer = Row_start To Row_finish
            Dim oCell = DataSheet.getCellByPosition(column, i)
            ' A cell whose Type is 0 counts as empty, and any other Type marks the column as
            ' filled. The loop still scans the remaining rows after a filled cell is found.
            If oCell.Type <> 0 Then
                AllEmpty = False
            End If
        Next
    End Function


    ''' <summary>
    ''' Uses the same scheme as CountAnswers, turned on its side: rows from Row_start are counted
    ''' until a row with no filled cell between Column_start and Column_finish.
    ''' </summary>
    Private Function CountItems(oDoc As Object, DataSheet As Object, Row_start As Object,
    Column_start As Object, Column_finish As Object) As Integer
        'returns the total number of items        
        Dim i As Integer = 0
        Do Until AllColumnsEmpty(oDoc, DataSheet, Row_start + i, Column_start, Column_finish) = True
            i += 1
        Loop
        CountItems = i
    End Function

    Public Function AllColumnsEmpty(oDoc As Object, DataSheet As Object, Row As Object, column_start As Object, column_finish As Object) As Boolean
        ' As in AllEmpty, reads the first sheet regardless of the DataSheet passed in.
        DataSheet = oDoc.Sheets.getByIndex(0)
        AllColumnsEmpty = True
        For i As Integer = column_start To column_finish
            Dim oCell = DataSheet.getCellByPosition(i, Row)
            If oCell.Type <> 0 Then
                ' Unlike AllEmpty, returns at the first filled cell, so later cells of the row are
                ' not read.
                Return False
            End If
        Next
    End Function

    ''' <summary>
    ''' Counts non-overlapping matches: after each hit the search restarts just past the end of that
    ''' hit. For example, "$$$" holds one "$$" and "$$$$" holds two.
    ''' </summary>
    Private Function CountOfOccurences(StringToSearch As String, StringToLookFor As String) As Integer
        'returns the number of times a string appears at the expresion 
        Dim OccurrenceCount As Integer = 0
        Dim ChangedString As String
        Dim DoItAgain As Boolean = True
        ChangedString = StringToSearch
        Do While DoItAgain = True
            If InStr(ChangedString, StringToLookFor) > 0 Then
                OccurrenceCount = OccurrenceCount + 1
                ' Mid with no length keeps everything from the given 1-based position, here the
                ' first character after the match.
                ChangedString = Mid(ChangedString, InStr(ChangedString, StringToLookFor) +
                                      Len(StringToLookFor))
                DoItAgain = True
            Else

                DoItAgain = False
            End If
        Loop
        Return OccurrenceCount
    End Function

    Private Function FormulaThatAppearsInString(StringToLook As String) As List(Of Integer)
        'which mathematical symbol or symbols appear at the string.This is used and is helps at
        'the user to know which action (if any) he can take when he has
        'an error at a prompt        
        Dim ListOfMatchedSymbols As New List(Of Integer)
        For Each Symb As KeyValuePair(Of String, Integer) In MathematicalSymbolsToCheckAtItemPrompt
            ' Only the key without its first character is searched for, so a five-character key
            ' matches when its last four characters appear anywhere in the text. The entry's Value
            ' is collected once per matching key.
            If InStr(StringToLook, Mid(Symb.Key, 2, Len(Symb.Key) - 1)) > 0 Then ListOfMatchedSymbols.Add(Symb.Value)
        Next
        Return ListOfMatchedSymbols
    End Function

    ''' <summary>
    ''' Warns but does not block: both checks only show pop-ups, and the function returns False in
    ''' every case. With no declared return type, the result is an Object.
    ''' </summary>
    Public Function StringIntegrityIsNotOkAndUserWishToContinueTyping(StringToLook As String, WhatTextBox As String)
        'if a an item prompt contains forbiden this finctions help the user to learn the forbiden 
        'symbol
        Dim ListOfMatchedSymbols As New List(Of Integer)
        ListOfMatchedSymbols = FormulaThatAppearsInString(StringToLook)
        Dim Occur As Integer = CountOfOccurences(StringToLook, "$$")
        ' When symbols are found with no "$$" at all, the message lists each matched symbol, using
        ' the matched Value as a position in the keys of MathematicalSymbols.
        If ListOfMatchedSymbols.Count > 0 And Occur = 0 Then
            Dim errmessage As String = StringsRepository.txtPossibleAvlepsiaPrin
            For Each MSymbo As Integer In ListOfMatchedSymbols
                errmessage = errmessage & MathematicalSymbols.Keys(MSymbo) & ", "
            Next
            errmessage = errmessage & StringsRepository.txtPossibleAvlepsiaMeta
            MyPopUpMessage(errmessage, Me.Width, Me.Height, True, -1)
        End If
        ' An odd "$$" count means one pair is left open. This cannot fire together with the first
        ' message, since zero is even; for example, one matched symbol and three "$$" markers
        ' gives only this warning.
        If ListOfMatchedSymbols.Count > 0 And Occur Mod 2 = 1 Then
            MyPopUpMessage(StringsRepository.txtPossibleForgetCloseDollars, Me.Width, Me.Height, True, -1)
        End If
        Return False
    End Function

    Public Sub RefreshValueCorrespondenceListView(AListView As ListView)
        'sorting the TV is not posibble.That is why we a listview was used to display what 
        'is stored at the ActiveValueCorrespondences list        
        AListView.Items.Clear()
        ' The list view is cleared first, so running the refresh again shows each value
        ' correspondence once, in the order of ActiveValueCorrespondences.
        For Each VC As clsValueCorrespondence In ActiveValueCorrespondences
            VC.PutTheValueCorrespondenceIntoTheListView(AListView)
        Next
        ' Called last so the summary and buttons match the lists after each rebuild; the other two
        ' refresh methods end the same way.
        SetCounters()
    End Sub

    Public Sub RefreshItemsListView(AListView As ListView)
        AListView.Items.Clear()
        For i As Integer = 0 To ActiveItems.Count - 1
            ActiveItems(i).PutTheItemIntoTheListView(AListView, -1)
        Next
        SetCounters()
    End Sub

    Public Sub RefreshScalesListView(AListView As ListView)
        AListView.Items.Clear()
        For i As Integer = 0 To ActiveScales.Count - 1
            ActiveScales(i).PutTheScaleIntoTheListView(AListView, -1)
        Next
        SetCounters()
    End Sub

    ''' <summary>
    ''' Shows the counts of value correspondences, items and scales, in that order, then calls
    ''' CheckToEnableButtonsOfMainWindow.
    ''' </summary>
    Public Sub SetCounters()
        lblSummary.Text = "ΟΕ: " & ActiveValueCorrespondences.Count & " Ερ: " & ActiveItems.Count & " Εν: " & ActiveScales.Count
        CheckToEnableButtonsOfMainWindow()
    End Sub

    ''' <summary>
    ''' Maps four difficulty texts to the numbers 1 to 4 in Difficulties, so the number, not the
    ''' text, is the stored value.
    ''' </summary>
    Private Sub LoadDifficulties()
        Difficulties.Add(StringsRepository.txtA, 1)
        Difficulties.Add(StringsRepository.txtB, 2)
        Difficulties.Add(StringsRepository.txtC, 3)
        Difficulties.Add(StringsRepository.txtD, 4)
    End Sub

    ''' <summary>
    ''' Maps the three HTML export layouts for value correspondences to the codes 1, 2 and 3.
    ''' </summary>
    Private Sub LoadWaysOfExportValCorrAtHTML()
        WayOfExportValCorrToHTML.Add(StringsRepository.txtNextToTheItemPrompt, 1)
        WayOfExportValCorrToHTML.Add(StringsRepository.txtOneLineAfterAllTogether, 2)
        WayOfExportValCorrToHTML.Add(StringsRepository.txtOneLineForEveryOption, 3)
    End Sub
End Class
