' A Windows Forms window for the registered updates held by the cloud service. It lists them with
' filters and lets staff edit, copy, delete, register, download and announce them, and run real or
' dry-run syncs of this PC. On load it builds the list columns and sorters. アップデート_ダウンロード then
' fills アップデートすべてc and three arrays of positions into it, and lvアップデート_バインド picks one of those
' arrays by radio button, filters it and lists it. Each list item's Tag is its position in that
' array, and edits, registrations and deletions end with 再表示, which downloads and binds again so
' those positions stay consistent.
Imports IxleTia.DalrorioCloudService
Imports Microsoft.WindowsAzure.StorageClient
Imports Ionic.Zip
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class アップデートと同期
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally so the form is still released if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so its Click reaches menu自動アップデート_設定_取消_Click, which tells it apart from
    ''' the automatic item by comparing sender.
    ''' </summary>
    Friend WithEvents menu準自動アップデート_設定_取消 As System.Windows.Forms.ToolStripMenuItem

    Private lvアップデートItemSorter As ListViewItemComparer                       'アップデート一覧View用のソーターです。
    Private lv自動アップデートItemSorter As ListViewItemComparer                                 '自動アップデート一覧View用のソーターです。

    ''' <summary>
    ''' An upper bound of -1 makes an empty array, so Length is 0 until the first download; the
    ''' index arrays below hold positions into it, not アップデートID values.
    ''' </summary>
    Public アップデートすべてc(-1) As アップデート                                      '条件を指定し検索された結果を保持する放り込みリストです。
    Public アップデートc_ID() As Integer                                            'アップデートc() のID　と　アップデートv() のID　　を関連づける放り込みインデックスリストです。
    Public 自動アップデートc_ID() As Integer                                        '自動アップデートc() のID　と　自動アップデートv() のID　　を関連づける放り込みインデックスリストです。
    Public 自動アップデートすべてc_ID() As Integer

    Private BlobList As New List(Of CloudBlockBlob)                                 'ストレージコンテナに保持されたBlob(所謂ファイルリスト)です。

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "一覧"

    Private Sub アップデートと同期_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, {txtアップデート概要, txtアップデート詳細, txtスタッフコメント}, False)

        ' Both sorters start on column 0 (ID), descending, compared as integers, which matches the
        ' newest-first order the binding produces; the automatic views keep their own sorter so
        ' their chosen sort column is kept apart from the other views.
        lvアップデートItemSorter = New ListViewItemComparer(0, SortOrder.Descending, ListViewItemComparer.ComparerMode.Integer)
        lv自動アップデートItemSorter = New ListViewItemComparer(0, SortOrder.Descending, ListViewItemComparer.ComparerMode.Integer)
        Dim cols As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
        cols.Add(New ColumnHeader With {.Text = "ID", .Width = 50}, ListViewItemComparer.ComparerMode.Integer)
        cols.Add(New ColumnHeader With {.Text = "アップデート時刻", .Width = 130}, ListViewItemComparer.ComparerMode.DateTime)
        For Each c In {"アップデート区分", "科目ID", "コンテナ名", "ブロブ名", "アップデート概要", "アップデート詳細", "スタッフコメント", "自動", "準自動", "同期"}
            ' Headers longer than four characters get width 120, the rest 60: "科目ID" (4
            ' characters) gets 60, "アップデート区分" (8) gets 120.
            cols.Add(New ColumnHeader With {.Text = c, .Width = If(c.Length > 4, 120, 60)}, ListViewItemComparer.ComparerMode.String)
        Next
        ListViewビルドヘルパー(lvアップデート, lvアップデートItemSorter, cols)
        ' Only lvアップデートItemSorter is passed to the helper, so its column modes are copied one by
        ' one onto the automatic sorter so both compare each column the same way.
        For Each mode In lvアップデートItemSorter.ColumnModes
            配列の末尾に値を追加(lv自動アップデートItemSorter.ColumnModes, mode)
        Next

        ' The IDs are appended after any items the combo already has; 表示するか ignores a selection at
        ' index 0.
        cmbフィルタ科目ID.Items.AddRange(Dalrorio.科目マスターc.Select(Function(x) x.科目ID).ToArray)
        アップデート_ダウンロード()
        ' Binding must follow the download, because it indexes アップデートすべてc through the position
        ' arrays that the download builds.
        lvアップデート_バインド()
    End Sub

    ''' <summary>
    ''' Every registered update of the programme ("") and of every subject of the master, each marked
    ''' 同期済 when this PC's sync time of its programme or subject is not earlier. アップデートc_ID holds
    ''' the positions of those this PC's update concerns (the programme and the installed subjects that
    ''' are not cloud subjects), 自動アップデートすべてc_ID those marked automatic or semi-automatic, and
    ''' 自動アップデートc_ID both.
    ''' </summary>
    Private Sub アップデート_ダウンロード()
        ' The leading "" stands for the programme itself, so programme updates arrive together
        ' with those of every subject in the master.
        Dim 科目IDc = {""}.Concat(Dalrorio.科目マスターc.Select(Function(x) x.科目ID)).ToArray
        Dim sc As New ServiceClientRun
        ' The call is retried whenever ServiceClientRunException is thrown, with no limit on
        ' attempts; any other exception leaves the loop.
        Do
            Try
                アップデートすべてc = sc.RunFunc1(AddressOf DalrorioCloud.Service.GetアップデートAll, 科目IDc, "アップデートをダウンロードしています")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        ' A Nothing result becomes an empty array so the Length and indexing below still work.
        If アップデートすべてc Is Nothing Then アップデートすべてc = New アップデート() {}

        Dim このPC = Dalrorio.科目c.科目ID_クラウドを除く
        For Each u In アップデートすべてc
            ' Programme updates (科目ID Nothing or "") use ProgramSyncTime, subjects installed here
            ' other than cloud ones use their SubjectSyncTime, and any other subject gets Nothing
            ' and so stays 未同期; with a sync time of 10:00, an update at 10:00 is 同期済 and one at
            ' 10:01 is not.
            Dim 同期時刻 As Date? = If(If(u.科目ID, "") = "", Dalrorio.ProgramSyncTime, If(このPC.Contains(u.科目ID), Dalrorio.科目c.FindBy科目ID(u.科目ID).SubjectSyncTime, Nothing))
            u.同期済 = 同期時刻 IsNot Nothing AndAlso u.アップデート時刻 <= 同期時刻
        Next
        ' Example: five updates with the programme at position 0, this PC's subject at 2, and
        ' automatic flags at 2 and 4 give アップデートc_ID {0,2}, 自動アップデートすべてc_ID {2,4} and 自動アップデートc_ID
        ' {2}.
        Dim all = Enumerable.Range(0, アップデートすべてc.Length)
        アップデートc_ID = all.Where(Function(i) If(アップデートすべてc(i).科目ID, "") = "" OrElse このPC.Contains(アップデートすべてc(i).科目ID)).ToArray
        自動アップデートすべてc_ID = all.Where(Function(i) アップデートすべてc(i).自動アップデート.GetValueOrDefault OrElse アップデートすべてc(i).準自動アップデート.GetValueOrDefault).ToArray
        自動アップデートc_ID = 自動アップデートすべてc_ID.Intersect(アップデートc_ID).ToArray
    End Sub

    ''' <summary>Lists the updates of the chosen kind that pass the filters, the newest first, at most 表示件数.</summary>
    Private Sub lvアップデート_バインド()
        Dim ids As IEnumerable(Of Integer)
        If rbアップデート.Checked Then
            ids = アップデートc_ID
        ElseIf rb自動アップデート.Checked Then
            ids = 自動アップデートc_ID
        ElseIf rb自動アップデートすべて.Checked Then
            ids = 自動アップデートすべてc_ID
        Else
            ' The remaining choice, rbアップデートすべて, lists every downloaded position.
            ids = Enumerable.Range(0, アップデートすべてc.Length)
        End If
        ' Filtering and newest-first ordering come before Take, so a limit keeps the highest IDs:
        ' 250 passing updates with 表示件数 "100" show the 100 highest.
        ids = ids.Where(Function(i) 表示するか(アップデートすべてc(i))).OrderByDescending(Function(i) アップデートすべてc(i).アップデートID)
        ' Non-numeric text such as an empty box applies no limit.
        If IsNumeric(cmb表示件数.Text) Then ids = ids.Take(CInt(cmb表示件数.Text))

        ' The two automatic views share one sorter and the other two views share the other.
        lvアップデート.ListViewItemSorter = If(rb自動アップデート.Checked OrElse rb自動アップデートすべて.Checked, lv自動アップデートItemSorter, lvアップデートItemSorter)
        lvアップデート.BeginUpdate()
        lvアップデート.Items.Clear()
        For Each i In ids
            Dim u = アップデートすべてc(i)
            ' Tag holds the position in アップデートすべてc, read back by 選択したアップデートc and 疑似実行の結果; it is
            ' only valid until the next download replaces the array.
            Dim lvi As New ListViewItem(CStr(u.アップデートID)) With {.Tag = i}
            lvi.SubItems.AddRange({CStr(u.アップデート時刻), GetEnumNameFromEnumValue(Of UpdateType)(u.アップデート区分), u.科目ID, u.コンテナ名, u.ブロブ名,
                                   u.アップデート概要, u.アップデート詳細, u.スタッフコメント, If(u.自動アップデート.GetValueOrDefault, "○", ""),
                                   If(u.準自動アップデート.GetValueOrDefault, "○", ""), If(u.同期済, "同期済", "未同期")})
            lvアップデート.Items.Add(lvi)
        Next
        lvアップデート.EndUpdate()
        ' Shown count over all downloaded updates, e.g. "表示件数：100/250".
        lbl表示件数.Text = "表示件数：" & lvアップデート.Items.Count & "/" & アップデートすべてc.Length
    End Sub

    Private Function 表示するか(u As アップデート) As Boolean
        If rb表示区分未同期.Checked AndAlso u.同期済 Then Return False
        If rb表示区分同期済.Checked AndAlso Not u.同期済 Then Return False
        ' For each filter combo, index 0 means no filter; otherwise the update must match the
        ' combo's text exactly.
        If cmbフィルタアップデート区分.SelectedIndex > 0 AndAlso GetEnumNameFromEnumValue(Of UpdateType)(u.アップデート区分) <> cmbフィルタアップデート区分.Text Then Return False
        If cmbフィルタコンテナ名.SelectedIndex > 0 AndAlso u.コンテナ名 <> cmbフィルタコンテナ名.Text Then Return False
        If cmbフィルタ科目ID.SelectedIndex > 0 AndAlso u.科目ID <> cmbフィルタ科目ID.Text Then Return False
        Return True
    End Function

    Private Sub 表示条件_Changed(sender As Object, e As EventArgs) Handles rbアップデート.CheckedChanged, rb自動アップデート.CheckedChanged, rbアップデートすべて.CheckedChanged, rb自動アップデートすべて.CheckedChanged,
        rb表示区分すべて.CheckedChanged, rb表示区分未同期.CheckedChanged, rb表示区分同期済.CheckedChanged,
        cmbフィルタアップデート区分.SelectedIndexChanged, cmbフィルタコンテナ名.SelectedIndexChanged, cmbフィルタ科目ID.SelectedIndexChanged, cmb表示件数.SelectedIndexChanged
        ' Radio buttons raise this twice (the one cleared, then the one set): only the set one binds.
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then Exit Sub
        ' Handlers can fire before Load has built the sorters and downloaded anything; binding
        ' then is skipped.
        If lvアップデートItemSorter Is Nothing Then Exit Sub
        lvアップデート_バインド()
    End Sub

    Private Sub 再表示()
        アップデート_ダウンロード()
        lvアップデート_バインド()
    End Sub

    Private ReadOnly Property 選択したアップデートc As アップデート()
        Get
            ' The objects returned are the elements of アップデートすべてc themselves, so the editing
            ' handlers change the listed updates before sending them.
            Return lvアップデート.SelectedItems.Cast(Of ListViewItem).Select(Function(x) アップデートすべてc(CInt(x.Tag))).ToArray
        End Get
    End Property

    Private Function 選択されているか() As Boolean
        If lvアップデート.SelectedItems.Count <> 0 Then Return True
        ' Shows a prompt and returns False when nothing is selected, so callers can simply exit.
        MsgBox("アップデートを選択してください")
        Return False
    End Function

    Private Sub lvアップデート_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvアップデート.ColumnClick
        ' Sorts by the clicked column using whichever sorter the current view has set.
        CType(lvアップデート.ListViewItemSorter, ListViewItemComparer).Column = e.Column
        lvアップデート.Sort()
    End Sub

    Private Sub lvアップデート_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvアップデート.SelectedIndexChanged
        ' The edit fields show the first selected update; with no selection they are cleared and
        ' both checkboxes unchecked.
        Dim u = 選択したアップデートc.FirstOrDefault
        txtアップデート概要.Text = If(u Is Nothing, "", u.アップデート概要)
        txtアップデート詳細.Text = If(u Is Nothing, "", u.アップデート詳細)
        txtスタッフコメント.Text = If(u Is Nothing, "", u.スタッフコメント)
        ck自動アップデート.Checked = u IsNot Nothing AndAlso u.自動アップデート.GetValueOrDefault
        ck準自動アップデート.Checked = u IsNot Nothing AndAlso u.準自動アップデート.GetValueOrDefault
    End Sub

    Private Sub lvアップデート_DoubleClick(sender As Object, e As EventArgs) Handles lvアップデート.DoubleClick
        If Not 選択されているか() Then Exit Sub
        Dim u = 選択したアップデートc(0)
        MsgBox(String.Join(vbCrLf, CommonCode.オブジェクトのプロパティ情報文字列取得(Of アップデート)(u, {"アップデートID", "アップデート時刻", "アップデート区分", "科目ID", "コンテナ名", "ブロブ名",
            "アップデート概要", "アップデート詳細", "スタッフコメント", "スタッフコメント詳細", "自動アップデート", "準自動アップデート", "重要度", "同期済"}, 0)), MsgBoxStyle.Information, "アップデート")
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        Context表示(Contextツール, btnツール)
    End Sub

    Private Sub menuCSV出力_Click(sender As Object, e As EventArgs) Handles menuCSV出力.Click
        ' Exports the rows as currently listed, after filters and the count limit, not every
        ' downloaded update.
        Dim dlg As New SaveFileDialog With {.FileName = "アップデート.csv", .Filter = "CSV|*.csv"}
        If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
        ExportCSVFromListViewItems(lvアップデート, dlg.FileName)
    End Sub

#End Region
#Region "登録と変更"

    ''' <summary>Sends the changed updates to the cloud service and lists them again.</summary>
    Private Sub アップデートを変更(updates() As アップデート)
        Dim sc As New ServiceClientRun
        Do
            Try
                ' Retried until the call completes without ServiceClientRunException; the reload
                ' that follows shows the service's state.
                sc.RunSub1(AddressOf DalrorioCloud.Service.UpdateRangeアップデート, updates, "アップデートを更新しています")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        再表示()
    End Sub

    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        If Not 選択されているか() Then Exit Sub
        ' Only the first selected update takes the edit fields, even when several are selected.
        Dim u = 選択したアップデートc(0)
        u.アップデート概要 = txtアップデート概要.Text
        u.アップデート詳細 = txtアップデート詳細.Text
        u.スタッフコメント = txtスタッフコメント.Text
        u.自動アップデート = ck自動アップデート.Checked
        u.準自動アップデート = ck準自動アップデート.Checked
        アップデートを変更({u})
    End Sub

    ''' <summary>The 概要 and 詳細 of the edit fields go to every selected update; only updates with a 概要 are told to users.</summary>
    Private Sub menuアップデート概要詳細を設定_Click(sender As Object, e As EventArgs) Handles menuアップデート概要詳細を設定.Click
        If Not 選択されているか() Then Exit Sub
        Dim updates = 選択したアップデートc
        For Each u In updates
            u.アップデート概要 = txtアップデート概要.Text
            u.アップデート詳細 = txtアップデート詳細.Text
        Next
        アップデートを変更(updates)
    End Sub

    Private Sub menuアップデート概要詳細を取消_Click(sender As Object, e As EventArgs) Handles menuアップデート概要詳細を取消.Click
        If Not 選択されているか() Then Exit Sub
        Dim updates = 選択したアップデートc
        For Each u In updates
            u.アップデート概要 = ""
            u.アップデート詳細 = ""
        Next
        アップデートを変更(updates)
    End Sub

    ''' <summary>Sets the flag on the selected updates, or clears it when every one of them has it.</summary>
    Private Sub menu自動アップデート_設定_取消_Click(sender As Object, e As EventArgs) Handles menu自動アップデート_設定_取消.Click, menu準自動アップデート_設定_取消.Click
        If Not 選択されているか() Then Exit Sub
        Dim updates = 選択したアップデートc
        If sender Is menu自動アップデート_設定_取消 Then
            ' Example: three selected with two flagged gives 設定 = True and all three are set; if
            ' all three were flagged, all three are cleared.
            Dim 設定 = Not updates.All(Function(x) x.自動アップデート.GetValueOrDefault)
            For Each u In updates : u.自動アップデート = 設定 : Next
        Else
            Dim 設定 = Not updates.All(Function(x) x.準自動アップデート.GetValueOrDefault)
            For Each u In updates : u.準自動アップデート = 設定 : Next
        End If
        アップデートを変更(updates)
    End Sub

    ''' <summary>Registers an update (its file goes up to the blob storage first) through アップデート追加.</summary>
    Private Async Sub menu追加_Click(sender As Object, e As EventArgs) Handles menu追加.Click
        Dim frm As New アップデート追加
        If frm.ShowDialog <> DialogResult.OK Then Exit Sub
        ' The file is uploaded only when one was chosen, and before the record is registered, so
        ' the record names a blob that is already stored.
        If frm.ファイル <> "" Then DalrorioCloud.UploadFileToBlob(frm.アップデート.コンテナ名, frm.アップデート.ブロブ名, frm.ファイル)
        Await DalrorioCloud.アップデート情報を登録({frm.アップデート})
        再表示()
    End Sub

    ''' <summary>Registers the selected updates once more, as of now: PCs that synced them get them again.</summary>
    Private Async Sub menu複製_Click(sender As Object, e As EventArgs) Handles menu複製.Click
        If Not 選択されているか() Then Exit Sub
        Dim updates As New List(Of アップデート)
        For Each u In 選択したアップデートc
            Dim c As New アップデート
            CommonCode.プロパティ値をコピーする(c, u)
            ' The copy keeps every copied property except its ID, reset to 0, and its time, set to
            ' the current UTC time.
            c.アップデートID = 0
            c.アップデート時刻 = Date.UtcNow
            updates.Add(c)
        Next
        Await DalrorioCloud.アップデート情報を登録(updates.ToArray)
        再表示()
    End Sub

    Private Sub menu削除_Click(sender As Object, e As EventArgs) Handles menu削除.Click
        If Not 選択されているか() Then Exit Sub
        If MsgBox("選択したアップデートを削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim sc As New ServiceClientRun
        Do
            Try
                ' The selection is read again on each retry; the confirmation box has already been
                ' accepted.
                sc.RunSub1(AddressOf DalrorioCloud.Service.DeleteRangeアップデート, 選択したアップデートc, "アップデートを削除しています")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        再表示()
    End Sub

    ''' <summary>The selected updates' blobs, looked up in their containers (BlobList), go to a folder.</summary>
    Private Sub menuブロブをダウンロード_Click(sender As Object, e As EventArgs) Handles menuブロブをダウンロード.Click
        If Not 選択されているか() Then Exit Sub
        Dim fld As New FolderBrowserDialog
        If fld.ShowDialog <> DialogResult.OK Then Exit Sub
        For Each u In 選択したアップデートc.Where(Function(x) x.ブロブ名 <> "")
            ' BlobList is replaced for every update, so afterwards it holds only the last
            ' container looked up, and the lookup repeats even when updates share a container.
            BlobList = DalrorioCloud.GetBlobDetailList(u.コンテナ名).ToList
            Dim blob = BlobList.FirstOrDefault(Function(x) x.Name = u.ブロブ名)
            If blob Is Nothing Then
                MsgBox("ブロブがありません：" & u.コンテナ名 & "/" & u.ブロブ名)
                Continue For
            End If
            ' A blob name with folder parts keeps them: "bin/a.zip" goes under a "bin" subfolder
            ' of the chosen folder, which CreateDirectory makes first.
            Dim file = IO.Path.Combine(fld.SelectedPath, u.ブロブ名)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
            blob.DownloadToFile(file)
        Next
    End Sub

    ''' <summary>Tells users of the selected updates by mail (the mail program, with their 概要 and 詳細).</summary>
    Private Sub menuお知らせメール_Click(sender As Object, e As EventArgs) Handles menuお知らせメール.Click
        If Not 選択されているか() Then Exit Sub
        ' Updates without a 概要 are left out; each one gives its 概要, a line break and its 詳細,
        ' separated from the next by a blank line.
        Dim body = String.Join(vbCrLf & vbCrLf, 選択したアップデートc.Where(Function(x) x.アップデート概要 <> "").Select(Function(x) x.アップデート概要 & vbCrLf & x.アップデート詳細))
        ' Subject and body are escaped so they can be carried in a mailto link.
        CommonCode.Mailto(Uri.EscapeDataString("ナレローのアップデートのお知らせ"), Uri.EscapeDataString(body))
    End Sub

#End Region
#Region "同期"

    Private Sub btn同期_Click(sender As Object, e As EventArgs) Handles btn同期.Click
        Context表示(Context同期, btn同期)
    End Sub

    Private Sub btn同期_疑似実行_Click(sender As Object, e As EventArgs) Handles btn同期_疑似実行.Click
        Context表示(Context同期_疑似実行, btn同期_疑似実行)
    End Sub

    ''' <summary>Updates this PC (programme and subjects) as the start menu's アップデート does: ValraDex takes over.</summary>
    Private Async Sub menu同期_実行_アップデート_Click(sender As Object, e As EventArgs) Handles menu同期_実行_アップデート.Click
        Await DalrorioCloud.アップデートを実行(False, True)
    End Sub

    ''' <summary>The automatic update of the start, run now; when ValraDex takes over, this program ends as at the start.</summary>
    Private Sub menu同期_実行_自動アップデート_Click(sender As Object, e As EventArgs) Handles menu同期_実行_自動アップデート.Click
        ' The application ends only when the call returns True.
        If DalrorioCloud.アップデートを実行_自動アップデート(False) Then Application.Exit()
    End Sub

    Private Sub menu同期_実行_準自動アップデート_Click(sender As Object, e As EventArgs) Handles menu同期_実行_準自動アップデート.Click
        If DalrorioCloud.アップデートを実行_準自動アップデート(False) Then Application.Exit()
    End Sub

    Private Async Sub menu同期_疑似実行_アップデート_Click(sender As Object, e As EventArgs) Handles menu同期_疑似実行_アップデート.Click
        疑似実行の結果(Await DalrorioCloud.UpdateCheck(False))
    End Sub

    Private Sub menu同期_疑似実行_自動アップデート_Click(sender As Object, e As EventArgs) Handles menu同期_疑似実行_自動アップデート.Click
        疑似実行の結果(DalrorioCloud.UpdateCheck_自動アップデート(False))
    End Sub

    Private Sub menu同期_疑似実行_準自動アップデート_Click(sender As Object, e As EventArgs) Handles menu同期_疑似実行_準自動アップデート.Click
        疑似実行の結果(DalrorioCloud.UpdateCheck_準自動アップデート(False))
    End Sub

    ''' <summary>A dry run: the updates a sync would bring are selected in the list of them all and counted.</summary>
    Private Sub 疑似実行の結果(updates() As アップデート)
        ' Matching is by アップデートID rather than by position, since the returned objects need not be
        ' those in アップデートすべてc.
        Dim ids = updates.Select(Function(x) x.アップデートID).ToArray
        ' Switching to the all-updates view and all sync states rebinds through 表示条件_Changed, so
        ' those two choices hide none of them; the combo filters and the count limit still apply.
        rbアップデートすべて.Checked = True
        rb表示区分すべて.Checked = True
        For Each lvi As ListViewItem In lvアップデート.Items
            lvi.Selected = ids.Contains(アップデートすべてc(CInt(lvi.Tag)).アップデートID)
        Next
        ' Lists the count and the IDs in ascending order, comma-separated.
        MsgBox("同期するアップデート：" & ids.Length & "件" & vbCrLf & String.Join(",", ids.OrderBy(Function(x) x)), MsgBoxStyle.Information, "同期（疑似実行）")
    End Sub

    ''' <summary>
    ''' Syncs the selected updates again: the sync time of their programme or subjects goes back to
    ''' before the earliest of them, and the update runs.
    ''' </summary>
    Private Async Sub menu再同期_Click(sender As Object, e As EventArgs) Handles menu再同期.Click
        If Not 選択されているか() Then Exit Sub
        ' One group per programme ("") or subject, since each has its own sync time file.
        For Each g In 選択したアップデートc.GroupBy(Function(x) If(x.科目ID, ""))
            ' One second before the earliest in the group, so every selected update is later than
            ' the sync time: an earliest time of 10:00:00 writes 09:59:59.
            Dim 同期時刻 As New Nullable(Of DateTime)(g.Min(Function(x) x.アップデート時刻.Value).AddSeconds(-1))
            ' Written to Program.SyncTime.xml for the programme or <科目ID>.SyncTime.xml for a
            ' subject, in the SyncTime folder, before the update runs and reads it.
            CommonCode.DataContractシリアル化(Of Nullable(Of DateTime))(同期時刻, Dalrorio.GetPath(DalrorioPath.SyncTime, "") & "\" & If(g.Key = "", "Program", g.Key) & ".SyncTime.xml")
        Next
        Await DalrorioCloud.アップデートを実行(False, True)
    End Sub

    Private Sub menu同期時刻_Click(sender As Object, e As EventArgs) Handles menu同期時刻.Click
        Dim frm As New 同期時刻
        ' Reloading afterwards recomputes 同期済 from any sync times changed in the dialog.
        frm.ShowDialog()
        再表示()
    End Sub

    ''' <summary>The text users of this PC get with the automatic (semi-automatic) update; the staff form names each update.</summary>
    Private Sub menu自動アップデートメッセージ_Click(sender As Object, e As EventArgs) Handles menu自動アップデートメッセージ.Click, menu自動アップデートメッセージ_スタッフ専用.Click, menu準自動アップデートメッセージ.Click, menu準自動アップデートメッセージ_スタッフ専用.Click
        ' Four menu items share this handler; the two staff-only items pass True, and the sender
        ' picks the automatic or the semi-automatic message.
        Dim スタッフ専用 = sender Is menu自動アップデートメッセージ_スタッフ専用 OrElse sender Is menu準自動アップデートメッセージ_スタッフ専用
        If sender Is menu自動アップデートメッセージ OrElse sender Is menu自動アップデートメッセージ_スタッフ専用 Then
            MsgBox(DalrorioCloud.Get自動アップデートメッセージ(False, スタッフ専用), MsgBoxStyle.Information, CType(sender, ToolStripMenuItem).Text)
        Else
            MsgBox(DalrorioCloud.Get準自動アップデートメッセージ(False, スタッフ専用), MsgBoxStyle.Information, CType(sender, ToolStripMenuItem).Text)
        End If
    End Sub

#End Region

End Class
