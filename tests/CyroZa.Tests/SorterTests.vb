''' <summary>
''' Checks ListViewColumnSorter's other orders: Descending makes the numeric comparison of 9 and 10
''' positive, and None returns 0.
''' </summary>
Public Class SorterTests

    <Fact>
    Public Sub DescendingReversesAndNoneLeavesTheOrder()
        Dim nine As New ListViewItem({"Kara", "9"})
        Dim ten As New ListViewItem({"Goblin", "10"})
        Dim sorter As New ListViewColumnSorter With {.SortColumn = 1, .Order = SortOrder.Descending}
        Assert.True(sorter.Compare(nine, ten) > 0)
        sorter.Order = SortOrder.None
        Assert.Equal(0, sorter.Compare(nine, ten))
    End Sub

End Class
