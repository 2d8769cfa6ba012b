''' <summary>
''' Shows a caller-supplied DataTable read-only in a grid, using a caller-supplied window title, and
''' copies the selected cells to the clipboard from a tool menu. The constructor only stores the
''' title and table. The Load handler applies them, binds the grid and then locks the columns
''' against sorting so that whole columns can be selected.
''' </summary>
Public Class データ表示
    Private title As String
    Private dt As DataTable

    Public Sub New(_title As String, _dt As DataTable)
        title = _title
        dt = _dt
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Private Sub CATグラフデータ表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllControls設定(Me, New Control() {}, False)
        Me.Icon = DalrorioIcon
        Me.Text = title
        'DataGridView設定 
        DataGridView1.ReadOnly = True
        DataGridView1.RowHeadersVisible = True
        DataGridView1.AllowUserToAddRows = False '一番最後に追加できる行
        DataGridView1.DataSource = dt
        ' Columns exist only after DataSource is set, so sorting must be turned off after binding.
        For Each d As DataGridViewColumn In DataGridView1.Columns
            d.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' DataGridView rejects ColumnHeaderSelect while any column is still sortable, so this has
        ' to follow the loop above.
        DataGridView1.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        Context表示(contextツール, btnツール)
    End Sub

    Private Sub menuコピー_Click(sender As Object, e As EventArgs) Handles menuコピー.Click
        Dim s As DataGridViewSelectedCellCollection = DataGridView1.SelectedCells
        Dim c As DataGridViewSelectedColumnCollection = DataGridView1.SelectedColumns
        Dim r As DataGridViewSelectedRowCollection = DataGridView1.SelectedRows
        ' Copying is attempted only when at least one cell, column or row is selected.
        If s.Count = 0 AndAlso c.Count = 0 AndAlso r.Count = 0 Then
            MsgBox("コピー元を選択してください")
        Else
            Clipboard.SetDataObject(DataGridView1.GetClipboardContent)
        End If
    End Sub
End Class
