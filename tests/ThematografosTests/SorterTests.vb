Public Class SorterTests

    <Fact>
    Public Sub NumbersSortAsNumbersNotAsText()
        Dim Sorter As New clsListviewSorter(1, SortOrder.Ascending)
        Dim Nine As New ListViewItem(New String() {"a", "9"})
        Dim Twelve As New ListViewItem(New String() {"b", "12"})
        Assert.True(Sorter.Compare(Nine, Twelve) < 0)
        Assert.True(New clsListviewSorter(1, SortOrder.Descending).Compare(Nine, Twelve) > 0)
    End Sub

End Class
