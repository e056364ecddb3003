' Turns answers typed into the dgrMultipleitems grid into numeric scores for a multiple-item
' scale. btnSubmitToCalc_Click builds the grid with one row per item of the scale found from
' InnerCodeOfScale, and fills ListOfValueCorrespondences in the same item order. EvaluateScale
' then reads each answer column, converts its codes with ChangeDataGridZoneIntoNumbers, checks
' them against that list and writes each column's total into a row below the items. The click
' handler must run before EvaluateScale, because both index ListOfValueCorrespondences by grid
' row.
Partial Public Class frmScaleAssistant
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rewrites the array in place: a blank or whitespace-only cell becomes "0", and each accepted
    ''' code for positions 1 to 10 becomes that number as a string. The accepted codes are a Latin
    ''' letter in either case, a Greek letter in either case, or a Roman numeral. Any other text,
    ''' including digits already typed, is left unchanged for the caller to judge. Branches are
    ''' tried in order, so a code listed in an earlier branch gets that branch's number.
    ''' </summary>
    Private Sub ChangeDataGridZoneIntoNumbers(DataArray(,) As String)
        Dim RowCounter, ColumnCounter As Integer
        Dim StringToCheck As String
        For RowCounter = 0 To DataArray.GetLength(0) - 1
            For ColumnCounter = 0 To DataArray.GetLength(1) - 1
                StringToCheck = DataArray(RowCounter, ColumnCounter)
                If Trim(DataArray(RowCounter, ColumnCounter)) = "" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(0)
                ElseIf StringToCheck = "a" Or StringToCheck = "α" Or StringToCheck = "A" Or StringToCheck = "Α" Or StringToCheck = "i" Or StringToCheck = "I" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(1)
                ElseIf StringToCheck = "b" Or StringToCheck = "β" Or StringToCheck = "B" Or StringToCheck = "Β" Or StringToCheck = "ii" Or StringToCheck = "II" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(2)
                ElseIf StringToCheck = "c" Or StringToCheck = "γ" Or StringToCheck = "C" Or StringToCheck = "Γ" Or StringToCheck = "iii" Or StringToCheck = "III" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(3)
                ElseIf StringToCheck = "d" Or StringToCheck = "δ" Or StringToCheck = "D" Or StringToCheck = "Δ" Or StringToCheck = "iv" Or StringToCheck = "IV" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(4)
                ElseIf StringToCheck = "e" Or StringToCheck = "ε" Or StringToCheck = "E" Or StringToCheck = "Ε" Or StringToCheck = "v" Or StringToCheck = "V" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(5)
                ElseIf StringToCheck = "f" Or StringToCheck = "ζ" Or StringToCheck = "F" Or StringToCheck = "Ζ" Or StringToCheck = "vi" Or StringToCheck = "VI" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(6)
                ElseIf StringToCheck = "g" Or StringToCheck = "η" Or StringToCheck = "G" Or StringToCheck = "Η" Or StringToCheck = "vii" Or StringToCheck = "VII" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(7)
                ElseIf StringToCheck = "h" Or StringToCheck = "θ" Or StringToCheck = "H" Or StringToCheck = "Θ" Or StringToCheck = "viii" Or StringToCheck = "VIII" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(8)
                ElseIf StringToCheck = "i" Or StringToCheck = "ι" Or StringToCheck = "I" Or StringToCheck = "Ι" Or StringToCheck = "ix" Or StringToCheck = "IX" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(9)
                ElseIf StringToCheck = "k" Or StringToCheck = "κ" Or StringToCheck = "K" Or StringToCheck = "Κ" Or StringToCheck = "x" Or StringToCheck = "X" Then
                    DataArray(RowCounter, ColumnCounter) = CStr(10)
                End If
            Next ColumnCounter
        Next RowCounter
    End Sub

    ''' <summary>
    ''' Scores every answer column read from the grid. Nothing is totalled unless every cell passes
    ''' both checks; failing cells are highlighted and the user is asked to correct them.
    ''' </summary>
    Private Sub EvaluateScale()
        Dim ScaleForEvaluation As New clsScale
        ' If the stored scale code no longer resolves, the grid is reset and nothing is scored.
        Try
            ScaleForEvaluation = ActiveScales(FindScalePositionInActiveListFromInnerCode(InnerCodeOfScale))
        Catch Exc As Exception
            InitCalculateValuesDataGrid()
            Return
        End Try
        Dim NumberOfItemsOfScaleForEvaluation As Integer
        NumberOfItemsOfScaleForEvaluation = ScaleForEvaluation.ItemOrderOfAppearance.Count
        LoadLetters()
        Dim NumberOfAnswers As Integer
        ' NumberOfAnswers sets how many answer columns are read, starting at grid column 2.
        NumberOfAnswers = CountValidAnswers(NumberOfItemsOfScaleForEvaluation - 1)
        Dim ValuesOk As Boolean
        ValuesOk = True
        Dim MultipleItemsScalingArray(NumberOfAnswers - 1, NumberOfItemsOfScaleForEvaluation - 1) As String
        Dim Answer As String
        Dim Row, Column As Integer

        For Row = 0 To NumberOfAnswers - 1
            For Column = 0 To NumberOfItemsOfScaleForEvaluation - 1
                ' Item takes (column, row): answer set Row is in grid column Row + 2, after the
                ' number and prompt columns, and item Column is in grid row Column. Colors are
                ' reset to white first so that highlights from an earlier run clear.
                dgrMultipleitems.Item(Row + 2, Column).Style.BackColor = Color.White
                MultipleItemsScalingArray(Row, Column) = CStr(dgrMultipleitems.Item(Row + 2, Column).FormattedValue)
            Next Column
        Next Row
        ChangeDataGridZoneIntoNumbers(MultipleItemsScalingArray)
        ValuesOk = True
        For Row = 0 To NumberOfAnswers - 1
            For Column = 0 To NumberOfItemsOfScaleForEvaluation - 1
                Answer = MultipleItemsScalingArray(Row, Column)
                If Answer <> "0" And Answer <> "1" And Answer <> "2" And Answer <> "3" And Answer <> "4" And Answer <> "5" And Answer <> "6" And Answer <> "7" And Answer <> "8" And Answer <> "9" And Answer <> "10" Then
                    dgrMultipleitems.Item(Row + 2, Column).Style.BackColor = Color.YellowGreen
                    ValuesOk = False
                ElseIf CDbl(MultipleItemsScalingArray(Row, Column)) < 0 Or CDbl(MultipleItemsScalingArray(Row, Column)) > ListOfValueCorrespondences(Column).Values.Count Then
                    dgrMultipleitems.Item(Row + 2, Column).Style.BackColor = Color.YellowGreen
                    ValuesOk = False
                End If
            Next Column
        Next Row

        If ValuesOk = False Then
            MyPopUpMessage(StringsRepository.txtNoValidCellsPleaseCorrect, Me.Width, Me.Height, True, -1)
            Return
        End If

        Dim SumOfItemsPerRow(NumberOfAnswers - 1) As Integer
        Dim SumOfItems As Integer

        For Row = 0 To NumberOfAnswers - 1
            SumOfItems = 0
            For Column = 0 To NumberOfItemsOfScaleForEvaluation - 1
                ' Zero marks an unanswered item and adds nothing. Answer k selects the k-th value,
                ' stored at index k - 1: "c" becomes 3 and adds Values(2) of that item's
                ' correspondence.
                If CDbl(MultipleItemsScalingArray(Row, Column)) > 0 Then
                    SumOfItems += ListOfValueCorrespondences(Column).Values(CInt(CDbl(MultipleItemsScalingArray(Row, Column)) - 1))
                End If
            Next Column
            SumOfItemsPerRow(Row) = SumOfItems
        Next Row

        For Row = 0 To NumberOfAnswers - 1
            ' Each total goes into grid row NumberOfItems + 1, the row labelled by
            ' btnSubmitToCalc_Click, under the same answer column.
            dgrMultipleitems(Row + 2, NumberOfItemsOfScaleForEvaluation + 1).Value = SumOfItemsPerRow(Row)
        Next Row

    End Sub

    ''' <summary>
    ''' Prepares the scoring panel for the scale chosen earlier. If that scale cannot be found, it
    ''' returns after the reset without filling the grid.
    ''' </summary>
    Private Sub btnSubmitToCalc_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmitToCalc.Click
        ShowCreatePanel(pnlMultipleItems)
        InitCalculateValuesDataGrid()
        DataGridCharacter = 2
        Dim Scale As clsScale
        Try
            ' InnerCodeOfScale was set when the scale was clicked: the tab change above refills lstScales.
            Scale = ActiveScales(FindScalePositionInActiveListFromInnerCode(InnerCodeOfScale))
        Catch ex As Exception
            Return
        End Try
        txtNameOfMultipleItemsScales.Text = Scale.Name
        SetColorsToRichTextBox(txtNameOfMultipleItemsScales)
        txtNameOfMultipleItemsScales.ReadOnly = True
        txtMultipleItemScaleDescription.Text = Scale.Description

        btnSubmitMultipleItems.Text = StringsRepository.txtSubmitMultipleItems
        ' ListOfValueCorrespondences is rebuilt so that entry n matches grid row n; EvaluateScale
        ' relies on this index match.
        ListOfValueCorrespondences.Clear()
        Dim ItemRow As Integer = 0
        Dim ItemOfList As clsItem
        Dim ItemInnerCode As Integer
        For Each ItemInnerCode In Scale.ItemOrderOfAppearance
            ItemOfList = ActiveItems(FindItemPositionInActiveListFromInnerCode(ItemInnerCode))
            dgrMultipleitems.Rows.Add()
            ' Column 0 shows the 1-based item number and column 1 shows the prompt.
            dgrMultipleitems(0, ItemRow).Value = ItemRow + 1
            dgrMultipleitems(1, ItemRow).Value = ItemOfList.Prompt
            ListOfValueCorrespondences.Add(ActiveValueCorrespondences(FindValueCorrespondencePositionInActiveListFromInnerCode(ItemOfList.ValueCorrespondence)))
            ItemRow += 1
        Next ItemInnerCode

        ' Two extra rows follow the items. The second one, at index item count + 1, is labelled as
        ' the score row that EvaluateScale fills.
        dgrMultipleitems.Rows.Add()
        dgrMultipleitems.Rows.Add()
        dgrMultipleitems.Rows(ItemRow).ReadOnly = True
        dgrMultipleitems.Rows(ItemRow + 1).ReadOnly = True
        dgrMultipleitems.Rows(ItemRow + 2).ReadOnly = True
        dgrMultipleitems(1, Scale.ItemOrderOfAppearance.Count + 1).Value = "Βαθμολογία"
        ' Freezing the number and prompt columns keeps them visible while scrolling across the
        ' answer columns.
        dgrMultipleitems.Columns(0).Frozen = True
        dgrMultipleitems.Columns(1).Frozen = True
    End Sub

End Class
