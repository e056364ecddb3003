''' <summary>
''' Checks that clsListviewSorter compares column 1 by numeric value rather than as text. Ascending,
''' "9" comes before "12", and descending it comes after. Under the en-US culture, "1,000" sorts
''' above "20". The thread's earlier culture is restored in Finally, so the tests that follow keep
''' theirs.
''' </summary>
Public Class SorterTests

    <Fact>
    Public Sub NumbersSortAsNumbersNotAsText()
        Dim Sorter As New clsListviewSorter(1, SortOrder.Ascending)
        Dim Nine As New ListViewItem(New String() {"a", "9"})
        Dim Twelve As New ListViewItem(New String() {"b", "12"})
        Assert.True(Sorter.Compare(Nine, Twelve) < 0)
        Assert.True(New clsListviewSorter(1, SortOrder.Descending).Compare(Nine, Twelve) > 0)
    End Sub

    <Fact>
    Public Sub NumbersWithAThousandsSeparatorSortByTheirWholeValue()
        Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim Thousand As New ListViewItem(New String() {"a", "1,000"})
            Dim Twenty As New ListViewItem(New String() {"b", "20"})
            Assert.True(New clsListviewSorter(1, SortOrder.Ascending).Compare(Thousand, Twenty) > 0)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

End Class
