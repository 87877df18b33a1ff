' Orders ListView rows by the numeric value of one column's text, as a comparer for a ListView's
' sorting. Callers set SortColumn and Order before sorting; while Order is None, every pair
' compares equal.
Imports System.Collections
Imports System.Windows.Forms

Public Class ListViewColumnSorter

    Implements System.Collections.IComparer


    Private ColumnToSort As Integer
    Private OrderOfSort As SortOrder
    Private ObjectCompare As CaseInsensitiveComparer

    Public Sub New()
        ColumnToSort = 0
        OrderOfSort = SortOrder.None
        ObjectCompare = New CaseInsensitiveComparer()
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim CompareResult As Integer
        Dim listviewX, listviewY As ListViewItem

        listviewX = CType(x, ListViewItem)
        listviewY = CType(y, ListViewItem)

        ' Val reads the leading number in the text, so "12 HP" against "9" compares 12 with 9 and
        ' gives a positive result, while text with no leading number counts as 0.
        CompareResult = ObjectCompare.Compare( _
                                Val(listviewX.SubItems(ColumnToSort).Text), _
                                Val(listviewY.SubItems(ColumnToSort).Text))

        If OrderOfSort = SortOrder.Ascending Then
            Return CompareResult
        ElseIf OrderOfSort = SortOrder.Descending Then
            ' Negating the result reverses the order for descending sorts.
            Return (-CompareResult)
        Else
            Return 0
        End If
    End Function

    Public Property SortColumn() As Integer
        Set(ByVal Value As Integer)
            ColumnToSort = Value
        End Set
        Get
            Return ColumnToSort
        End Get
    End Property

    Public Property Order() As SortOrder
        Set(ByVal Value As SortOrder)
            OrderOfSort = Value
        End Set
        Get
            Return OrderOfSort
        End Get
    End Property

End Class
