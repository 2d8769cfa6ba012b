Imports System.Windows.Forms
Imports IxleTia

Public Class ListViewItemComparerTests

    Private Shared Function Sorted(comparer As ListViewItemComparer, ParamArray values As String()) As String()
        ' The tested value sits in column 1, with a filler in column 0.
        Dim items = values.Select(Function(v) New ListViewItem(New String() {"x", v})).ToArray()
        Array.Sort(items, comparer)
        ' Reversing a descending sort puts the result back in ascending order, so callers always
        ' read the values low to high.
        If comparer.Order = SortOrder.Descending Then Array.Reverse(items)
        Return items.Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

    <Fact>
    Public Sub IntegerColumnSortsNumericallyWithBlanksFirst()
        Dim c As New ListViewItemComparer(1, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)
        ' Blanks sort first, and 2 comes before 10 numerically, where string order would put 10
        ' first.
        Assert.Equal(New String() {"", "2", "10"}, Sorted(c, "10", "", "2"))
    End Sub

    <Fact>
    Public Sub SingleColumnSortsValuesLessThanHalfApart()
        Dim c As New ListViewItemComparer(1, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Single)
        ' Values only 0.1 apart must still come out in distinct, correct order.
        Assert.Equal(New String() {"0.1", "0.2", "0.3"}, Sorted(c, "0.2", "0.1", "0.3"))
    End Sub

    <Fact>
    Public Sub ClickingTheSameColumnAgainReversesTheOrder()
        Dim c As New ListViewItemComparer(1, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        ' Setting the column that is already current flips Order from Ascending to Descending.
        c.Column = 1
        Assert.Equal(SortOrder.Descending, c.Order)
        ' Switching to another column leaves Order as it was.
        c.Column = 0
        Assert.Equal(SortOrder.Descending, c.Order)
    End Sub

    <Fact>
    Public Sub ColumnModesChooseTheComparisonPerColumn()
        Dim c As New ListViewItemComparer(1, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        ' The modes are indexed by column, so column 1 compares as DateTime: the date written
        ' without a leading zero sorts first, though as a string it would sort second.
        c.ColumnModes = New ListViewItemComparer.ComparerMode() {ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.DateTime}
        Assert.Equal(New String() {"2020/9/1", "2020/10/01"}, Sorted(c, "2020/10/01", "2020/9/1"))
    End Sub
End Class
