''' <summary>
''' Form that lists each subject with the number and total size in KB of its demo mp4 files whose
''' question is still set to be asked. Loading builds four columns and a shared sorter, then fills
''' the rows, so the sorter exists before any column click re-sorts the list. A button writes the
''' listed rows to a CSV file.
''' </summary>
Public Class 動画ファイルサイズ分析

    Private lv科目ItemSorter As ListViewItemComparer

    Private Sub 動画ファイルサイズ分析_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = DalrorioIcon
        AllControls設定(Me)
        lv科目_ビルド()
        lv科目_バインド()
    End Sub

    Private Sub lv科目_ビルド()
        lv科目.Columns.Clear()
        'ソーターオブジェクトを作成
        lv科目ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)

        Dim dic As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)

        dic.Add(New ColumnHeader With {.Text = "科目ID", .Width = 60, .TextAlign = HorizontalAlignment.Center}, ListViewItemComparer.ComparerMode.String)
        dic.Add(New ColumnHeader With {.Text = "科目名", .Width = 200, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
        ' Integer mode makes counts and sizes compare by number, so 10 sorts after 9 rather than
        ' before it.
        dic.Add(New ColumnHeader With {.Text = "ファイル数", .Width = 60, .TextAlign = HorizontalAlignment.Center}, ListViewItemComparer.ComparerMode.Integer)
        dic.Add(New ColumnHeader With {.Text = "KB", .Width = 60, .TextAlign = HorizontalAlignment.Right}, ListViewItemComparer.ComparerMode.Integer)

        ListViewビルドヘルパー(lv科目, lv科目ItemSorter, dic)

    End Sub

    Private Sub lv科目_バインド()
        lv科目.Items.Clear()
        For Each 科目 As 科目 In Dalrorio.科目c
            Dim 問題数 As Integer = 0
            Dim ファイル総計 As Double = 0
            ' Only files named with the subject ID, a dot, anything, then .mp4 are counted.
            For Each 動画ファイル As String In IO.Directory.GetFiles(GetPath(DalrorioPath.Demo), 科目.科目ID & ".*.mp4")
                Dim fn As String = IO.Path.GetFileName(動画ファイル)
                ' The second dot-separated part is taken as the question ID, e.g. 12.345.mp4 gives
                ' 345.
                Dim 問題 As 問題 = 科目.問題ALLc.FindBy問題ID(CInt(fn.Split("."c)(1)))
                If 問題 IsNot Nothing AndAlso 問題.出題しない = False Then
                    問題数 += 1
                    Dim finfo As New IO.FileInfo(動画ファイル)
                    Dim ファイルサイズ = finfo.Length
                    ファイル総計 += ファイルサイズ / 1024
                End If
            Next
            Dim lvis As New ListViewItem(科目.科目ID)
            lvis.SubItems.Add(科目.科目マスター.科目名)
            lvis.SubItems.Add(CStr(問題数))
            lvis.SubItems.Add(CStr(Math.Round(ファイル総計)))
            lv科目.Items.Add(lvis)
        Next
    End Sub

    Private Sub lv科目_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lv科目.ColumnClick
        ' クリックされた列が現在設定されている列と同じ場合
        ' ソートの昇順と降順を入れ替える
        lv科目ItemSorter.Column = e.Column
        lv科目.Sort()
    End Sub

    Private Sub btnCSV出力_Click(sender As System.Object, e As System.EventArgs) Handles btnCSV出力.Click
        Dim dest = CSV出力先を取得("")
        ' An empty destination ends the handler without exporting.
        If dest = "" Then Exit Sub
        ExportCSVFromListViewItems(Me.lv科目, dest)
        MsgBox(dest & vbCrLf & "に出力しました")
    End Sub

End Class
