''' <summary>
''' Orders ListView rows by the text of one subitem column. The text is compared as a string or
''' parsed as an integer, date, single or double, chosen by a per-column mode array or else one
''' default mode. Setting Column to the column already selected flips between ascending and
''' descending. Compare applies the order last, negating for descending and returning 0 for None.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer
    Public Enum ComparerMode
        [String]
        [Integer]
        DateTime
        [Single]
        [Double]
    End Enum
    '
    Private _column As Int32
    Private _order As SortOrder
    Private _mode As ComparerMode
    ''' <summary>
    ''' Optional modes indexed by column number; when the array covers the current column, Compare
    ''' uses that entry instead of the default mode.
    ''' </summary>
    Private _columnModes As ComparerMode()
    '
    Public Property Column() As Int32
        Get
            Return Me._column
        End Get
        Set(ByVal value As Int32)
            ' Selecting the same column again swaps Ascending and Descending, while a new column
            ' keeps the current order; None is left as None either way.
            If (Me._column = value) Then

                If (Me._order = SortOrder.Ascending) Then

                    Me._order = SortOrder.Descending

                ElseIf (Me._order = SortOrder.Descending) Then

                    Me._order = SortOrder.Ascending

                End If

            End If
            Me._column = value
        End Set

    End Property

    Public Property Order() As SortOrder
        Get
            Return Me._order
        End Get
        Set(ByVal value As SortOrder)
            Me._order = value
        End Set
    End Property
    Public Property Mode() As ComparerMode
        Get
            Return Me._mode
        End Get
        Set(ByVal value As ComparerMode)
            Me._mode = value
        End Set
    End Property

    Public Property ColumnModes() As ComparerMode()
        Get
            Return Me._columnModes
        End Get
        Set(ByVal value As ComparerMode())
            Me._columnModes = value
        End Set
    End Property

    Public Sub New(ByVal col As Int32, ByVal ord As SortOrder, ByVal cmod As ComparerMode)
        '並べ替える列番号、順序、比較方法の指定
        _column = col
        _order = ord
        _mode = cmod
    End Sub
    Public Sub New()
        '指定がない場合、１列目、順方向、文字列
        _column = 0
        _order = SortOrder.Ascending
        _mode = ComparerMode.String
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Int32 _
                Implements System.Collections.IComparer.Compare
        Dim result As Int32 = 0
        Dim itemx As ListViewItem = CType(x, ListViewItem)
        Dim itemy As ListViewItem = CType(y, ListViewItem)
        '列ごとに比較方法が指定されている場合、それを優先
        If (ColumnModes IsNot Nothing) AndAlso
           (ColumnModes.Length > Me._column) Then
            ' This overwrites _mode itself, so Mode afterwards reports the column's mode, and a
            ' column beyond the array keeps whatever mode an earlier comparison left.
            Me._mode = ColumnModes(Me._column)
        End If
        '文字列として比較
        Select Case Me._mode
            Case ComparerMode.[String]
                result = [String].Compare(itemx.SubItems(Me._column).Text,
                                         itemy.SubItems(Me._column).Text)
            Case ComparerMode.Integer
                Dim a As String
                Dim b As String
                a = itemx.SubItems(Me._column).Text
                b = itemy.SubItems(Me._column).Text
                ' In every parsed mode, empty text sorts before any value and two empties compare
                ' equal; non-empty text must parse, or the Parse exception leaves Compare.
                If a = "" And b = "" Then
                    result = 0
                ElseIf a = "" And b <> "" Then
                    result = -1
                ElseIf a <> "" And b = "" Then
                    result = 1
                Else
                    ' The parsed values are subtracted, so "10" against "9" gives 1, where string
                    ' mode would put "10" first.
                    result = Int32.Parse(a) - Int32.Parse(b)
                End If
            '数値として比較
            Case ComparerMode.DateTime
                Dim a As String
                Dim b As String
                a = itemx.SubItems(Me._column).Text
                b = itemy.SubItems(Me._column).Text
                If a = "" And b = "" Then
                    result = 0
                ElseIf a = "" And b <> "" Then
                    result = -1
                ElseIf a <> "" And b = "" Then
                    result = 1
                Else
                    ' Both texts are parsed with the current culture's date rules before
                    ' DateTime.Compare orders them.
                    result = DateTime.Compare(DateTime.Parse(itemx.SubItems(Me._column).Text),
                                              DateTime.Parse(itemy.SubItems(Me._column).Text))
                End If
            '日付、時刻として比較
            Case ComparerMode.[Single]
                Dim a As String
                Dim b As String
                a = itemx.SubItems(Me._column).Text
                b = itemy.SubItems(Me._column).Text
                If a = "" And b = "" Then
                    result = 0
                ElseIf a = "" And b <> "" Then
                    result = -1
                ElseIf a <> "" And b = "" Then
                    result = 1
                Else
                    result = Single.Parse(itemx.SubItems(Me._column).Text).CompareTo(
                                  Single.Parse(itemy.SubItems(Me._column).Text))
                End If
            '単精度浮動小数点数として比較
            Case ComparerMode.[Double]
                Dim a As String
                Dim b As String
                a = itemx.SubItems(Me._column).Text
                b = itemy.SubItems(Me._column).Text
                If a = "" And b = "" Then
                    result = 0
                ElseIf a = "" And b <> "" Then
                    result = -1
                ElseIf a <> "" And b = "" Then
                    result = 1
                Else
                    ' Explicit less-than and greater-than tests keep the result at -1, 0 or 1.
                    If Double.Parse(itemx.SubItems(Me._column).Text) < Double.Parse(itemy.SubItems(Me._column).Text) Then
                        result = -1
                    ElseIf Double.Parse(itemx.SubItems(Me._column).Text) > Double.Parse(itemy.SubItems(Me._column).Text) Then
                        result = 1
                    Else
                        result = 0

                    End If
                End If
                '倍精度浮動小数点数として比較
        End Select
        '並び順序にしたがって符号反転
        If Me._order = SortOrder.Descending Then
            ' Descending negates the result, for example 1 becomes -1; SortOrder.None makes every
            ' pair compare equal.
            result = -result
        ElseIf Me._order = SortOrder.None Then
            result = 0
        End If
        Return result
        '比較結果を返す
    End Function
End Class
