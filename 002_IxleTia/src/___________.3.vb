''' <summary>
''' A modal dialog that lists each 講座 in 出席管理Model.講座c by ID and name and sets DialogResult.OK only
''' when a row is selected. Load builds the columns and sorter before binding rows, and the one
''' sorter instance is shared with the column-click handler, which re-sorts on the clicked column.
''' </summary>
Public Class 一括申込講座選択
    Dim lv講座ItemSorter As ListViewItemComparer

    Private Sub 一括申込講座選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        Call DalrorioSettings.AllControls設定(Me, New Control() {}, False)
        Call lv講座_ビルド()
        Call lv講座_バインド()
    End Sub

    Private Sub lv講座_ビルド()
        Me.lv講座.MultiSelect = False
        Me.lv講座.Columns.Clear()
        ' Initial sort is column 0, ascending, compared as integers.
        lv講座ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.Integer)

        Dim lvDictionary As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
        ' Width 0 hides the ID column, though it stays the item's first cell.
        lvDictionary.Add(New ColumnHeader With {.Text = "講座ID", .Width = 0, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.Integer)
        lvDictionary.Add(New ColumnHeader With {.Text = "講座名", .Width = 250, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
        ' Form width is the summed column widths plus 40, e.g. 0 + 250 + 40 = 290.
        Me.Width = lvDictionary.Select(Function(x) x.Key.Width).Sum + 40

        Me.CenterToScreen()
        Call CommonCode.ListViewビルドヘルパー(Me.lv講座, lv講座ItemSorter, lvDictionary)

    End Sub

    Private Sub lv講座_バインド()
        Me.lv講座.Items.Clear()

        For Each 講座 As psService.講座 In 出席管理Model.講座c
            Dim lvItem = New ListViewItem(CStr(講座.講座ID))
            lvItem.SubItems.Add(講座.講座名)
            Me.lv講座.Items.Add(lvItem)
        Next
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lv講座.DoubleClick
        ' A double-click on the list reaches this check too.
        If Me.lv講座.SelectedItems.Count = 0 Then
            MsgBox("講座を選択してください")
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub lv講座_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv講座.ColumnClick
        ' Only the column index changes before re-sorting.
        lv講座ItemSorter.Column = e.Column
        Me.lv講座.Sort()
    End Sub
End Class
