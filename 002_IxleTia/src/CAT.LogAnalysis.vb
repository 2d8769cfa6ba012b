Imports System.IO
Imports System.Threading.Tasks

''' <summary>CATツールの分析結果を一覧で見せるフォーム（列名と行）</summary>
Public Class CAT分析結果
    Inherits CATツールフォーム

    ''' <summary>
    ''' The row sequence is read only once, by ListViewに表示, while the list is filled, so a lazily
    ''' built query runs a single time here.
    ''' </summary>
    Public Sub New(ByVal タイトル As String, ByVal 列() As String, ByVal 行 As IEnumerable(Of Object()))
        MyBase.New(タイトル)
        ListViewに表示(lv一覧, 列, 行)
        ' The count is taken from the ListView after binding, so it shows the rows that were
        ' actually added rather than a count of the input.
        lbl状態.Text = "件数：" & lv一覧.Items.Count
    End Sub

    Public ReadOnly Property 一覧 As ListView
        Get
            Return lv一覧
        End Get
    End Property
End Class

''' <summary>CATログ分析ツールの操作：フィルタ条件の指定、ログの選択と詳細、分析、CSV出力、開く・保存、対象・削除</summary>
Partial Public Class CATログ分析ツール

#Region "共通"
    ''' <summary>一覧に出ているログ（フィルタ適用・上位表示を反映）</summary>
    Private ReadOnly Property 表示中のログ As psService.CATログ()
        Get
            ' The filtered collection is used only when filtering is on and a filtered result
            ' already exists; otherwise the full list is used. A missing collection becomes an
            ' empty array, so the top-ranking trim below never receives Nothing.
            Dim logs = If(フィルタ適用 AndAlso CATログModel.CATログc_フィルタ適用 IsNot Nothing, CATログModel.CATログc_フィルタ適用, CATログModel.CATログc)
            Return 上位のみ(If(logs, {}))
        End Get
    End Property

    ''' <summary>gpOffice区分で選ばれているOffice区分のログ（すべて＝全部）</summary>
    Private Function Office区分のログ(ByVal logs As IEnumerable(Of psService.CATログ)) As psService.CATログ()
        ' k is the label of the option picked in gpOffice区分; "すべて" or no choice keeps every log,
        ' otherwise only logs whose Office区分 equals that label are kept.
        Dim k = CommonCode.グループボックス選択項目取得(gpOffice区分)
        Return logs.Where(Function(x) k = "すべて" OrElse k = "" OrElse x.Office区分 = k).ToArray
    End Function

    ''' <summary>得点上位のみ表示：偏差値の高い順に、人数または割合（%）の分だけ</summary>
    Private Function 上位のみ(ByVal logs As psService.CATログ()) As psService.CATログ()
        ' With top display off, the logs come back unchanged and in their original order.
        If Not ck上位表示.Checked Then Return logs
        ' Sorted by 偏差値 from highest to lowest; a log without a value is ranked as 0.
        Dim 順 = logs.OrderByDescending(Function(x) x.偏差値.GetValueOrDefault).ToArray
        If rb上位表示方法_人数.Checked Then
            ' Text that isn't numeric disables the trim and returns the whole list unsorted,
            ' rather than failing.
            If Not IsNumeric(txt上位表示_人数.Text) Then Return logs
            ' CInt rounds the typed count; a count larger than the list returns every sorted log.
            Return 順.Take(CInt(txt上位表示_人数.Text)).ToArray
        End If
        ' Percentage mode: non-numeric text likewise returns the untrimmed list.
        If Not IsNumeric(txt上位表示_割合.Text) Then Return logs
        ' The count is rounded up, e.g. 7 logs at 30% gives 2.1, so 3 logs are kept; 0% keeps
        ' none.
        Return 順.Take(CInt(Math.Ceiling(順.Length * CDbl(txt上位表示_割合.Text) / 100))).ToArray
    End Function

    ''' <summary>一覧で選ばれているログ（1列目のCATログID）</summary>
    Public ReadOnly Property 選択されたCATログ As psService.CATログ()
        Get
            ' Selected rows are identified by their first-column text, which must hold the
            ' CATログID.
            Dim ids = lvCATログ.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToList
            ' The search runs over the full CATログc, not the filtered collection, and the result
            ' follows CATログc order rather than selection order.
            Return If(CATログModel.CATログc, {}).Where(Function(x) ids.Contains(CStr(x.CATログID))).ToArray
        End Get
    End Property

    ''' <summary>
    ''' An empty or missing serialized string gives an empty array, so callers can flatten details
    ''' with SelectMany without null checks.
    ''' </summary>
    Private Shared Function 詳細ログ(ByVal log As psService.CATログ) As CAT詳細ログ()
        If String.IsNullOrEmpty(log.CAT詳細ログ) Then Return {}
        Return CommonCode.DataContract非シリアル化FromString(Of CAT詳細ログ())(log.CAT詳細ログ)
    End Function

    ''' <summary>
    ''' Same rule as 詳細ログ: an empty string gives no learning records instead of a deserialization
    ''' call.
    ''' </summary>
    Private Shared Function 学習記録(ByVal log As psService.CATログ) As CATLearningRecord()
        If String.IsNullOrEmpty(log.CATLearningRecords) Then Return {}
        Return CommonCode.DataContract非シリアル化FromString(Of CATLearningRecord())(log.CATLearningRecords)
    End Function

    ''' <summary>
    ''' Builds one result row: name, count, then minimum, maximum, median, mean and standard
    ''' deviation, each computed by ヒストグラムデータ and shown to 4 decimals.
    ''' </summary>
    Private Shared Function 統計量(ByVal 名前 As String, ByVal 値 As IEnumerable(Of Double)) As Object()
        Dim d = New ヒストグラムデータ With {.データ名 = 名前, .データ = 値.ToArray}
        ' With no data, the row keeps the name with count 0 and blank statistics, so nothing is
        ' computed on an empty set.
        If d.データ.Length = 0 Then Return {名前, 0, "", "", "", "", ""}
        Return {名前, d.データ.Length, 小数点以下文字列表現(d.最小値, 4), 小数点以下文字列表現(d.最大値, 4), 小数点以下文字列表現(d.中央値, 4), 小数点以下文字列表現(d.平均値, 4), 小数点以下文字列表現(d.標準偏差, 4)}
    End Function

    ''' <summary>結果の一覧を開く（テストはこのフォームを読む）</summary>
    Public Property 直前の分析結果 As CAT分析結果

    ''' <summary>
    ''' The rows are materialized before the form is built, and the form is kept in 直前の分析結果 so later
    ''' steps (the chart in グラフ分析) can reach it. It opens modeless, owned by this form.
    ''' </summary>
    Private Sub 分析結果を表示(ByVal タイトル As String, ByVal 列() As String, ByVal 行 As IEnumerable(Of Object()))
        直前の分析結果 = New CAT分析結果(タイトル, 列, 行.ToArray)
        直前の分析結果.Show(Me)
    End Sub

    ''' <summary>
    ''' CSV export reuses the ListView-to-CSV helper: rows are bound into a temporary ListView that
    ''' is never shown and is disposed by Using.
    ''' </summary>
    Private Sub CSV出力(ByVal 名前 As String, ByVal 列() As String, ByVal 行 As IEnumerable(Of Object()))
        Dim f = CommonCode.CSV出力先を取得(名前)
        ' An empty path means no destination was chosen, and nothing is written.
        If f = "" Then Exit Sub
        Using lv As New ListView
            ListViewに表示(lv, 列, 行)
            CommonCode.ExportCSVFromListViewItems(lv, f)
        End Using
    End Sub

    ''' <summary>Loadの続き：並べ替え、実施時間の選択肢、コース名、スタッフと大学生協の管理者だけのメニュー、フィルタ条件の有効・無効</summary>
    Private Sub ツールを初期化()
        ' Each list gets its own comparer; the ColumnClick handler sets its Column and then calls
        ' Sort.
        lvCATログItemSorter = New ListViewItemComparer : lvCATログ.ListViewItemSorter = lvCATログItemSorter
        lvCAT詳細ログItemSorter = New ListViewItemComparer : lvCAT詳細ログ.ListViewItemSorter = lvCAT詳細ログItemSorter
        lv学習記録ItemSorter = New ListViewItemComparer : lv学習記録.ListViewItemSorter = lv学習記録ItemSorter
        ' The choices are added only while the combo is empty, so running initialization again
        ' does not duplicate them.
        If cmbフィルタ条件_実施時間が短いログを含めない.Items.Count = 0 Then
            cmbフィルタ条件_実施時間が短いログを含めない.Items.AddRange({"1", "3", "5", "10", "15", "20", "30"})
        End If
        ' The course label appears only when the model has courses, and the link for the full list
        ' of names appears only when there is more than one.
        If CATログModel.コースc IsNot Nothing AndAlso CATログModel.コースc.Count > 0 Then
            lblコース名.Text = CommonCode.複数コース名_略称(CATログModel.コースc.Values.ToArray)
            lblコース名.Visible = True
            llbl複数コース名.Visible = CATログModel.コースc.Count > 1
        End If
        ' The permanent delete / undo delete menu is shown only under Dalrorio.スタッフ専用.
        menu削除_完全_取消.Visible = Dalrorio.スタッフ専用
        ' The staff-management menu needs all of the following: an invoker at or beyond 大学生協_全国 in
        ' enum order, a loaded co-op staff record, and its admin flag; a missing flag counts as
        ' False.
        Dim 大学生協管理者 = m_Invoker >= CATManager.Invoker区分.大学生協_全国 AndAlso Dalrorio.CATManager.大学生協スタッフ IsNot Nothing AndAlso Dalrorio.CATManager.大学生協スタッフ.管理者権限.GetValueOrDefault
        menu大学生協スタッフ管理.Visible = 大学生協管理者
        separatorUnivcoop.Visible = 大学生協管理者
        フィルタ条件の有効無効()
        ' The group for choosing count or percentage is usable only while top display is checked.
        gp表示方法.Enabled = ck上位表示.Checked
    End Sub

    ''' <summary>
    ''' Called at initialization, on every filter checkbox change, and after restoring defaults. The
    ''' whole filter group and its buttons follow フィルタ適用, and each inner control follows its own
    ''' checkbox.
    ''' </summary>
    Private Sub フィルタ条件の有効無効()
        gpフィルタ条件.Enabled = フィルタ適用
        btnフィルタ_適用.Enabled = フィルタ適用
        btn既定値.Enabled = フィルタ適用
        gpフィルタ条件_利用者毎にログを抽出する.Enabled = ckフィルタ条件_利用者毎にログを抽出する.Checked
        ckListフィルタ条件_学年を指定する.Enabled = ckフィルタ条件_学年を指定する.Checked
        cmbフィルタ条件_実施時間が短いログを含めない.Enabled = ckフィルタ条件_実施時間が短いログを含めない.Checked
        lblフィルタ条件_実施時間が短いログを含めない.Enabled = ckフィルタ条件_実施時間が短いログを含めない.Checked
        フィルタ条件_期間.Enabled = ckフィルタ条件_期間を指定する.Checked
        btn期間_追加.Enabled = ckフィルタ条件_期間を指定する.Checked
        btn期間_削除.Enabled = ckフィルタ条件_期間を指定する.Checked
    End Sub
#End Region

#Region "閉じる"
    ''' <summary>保存していない変更（フィルタ、対象・対象外）があれば保存するか尋ねる</summary>
    Private Sub CATログ分析ツール_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Nothing is asked when there are no unsaved changes. Yes writes the model to ローカルファイルパス
        ' and clears the flag, No closes without saving, and Cancel keeps the form open.
        If Not ローカルファイルに保存が必要 Then Exit Sub
        Select Case MsgBox("CATログの変更を保存しますか？", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                CommonCode.DataContractシリアル化(CATログModel, ローカルファイルパス)
                ローカルファイルに保存が必要 = False
            Case MsgBoxResult.Cancel
                e.Cancel = True
        End Select
    End Sub
#End Region

#Region "フィルタ条件"
    ''' <summary>
    ''' One handler serves all four condition checkboxes and re-evaluates every enabled state at
    ''' once.
    ''' </summary>
    Private Sub ckフィルタ条件_CheckedChanged(sender As Object, e As EventArgs) Handles ckフィルタ条件_利用者毎にログを抽出する.CheckedChanged, ckフィルタ条件_学年を指定する.CheckedChanged, ckフィルタ条件_実施時間が短いログを含めない.CheckedChanged, ckフィルタ条件_期間を指定する.CheckedChanged
        フィルタ条件の有効無効()
    End Sub

    ''' <summary>期間を指定させ、「開始～終了」の形でフィルタ条件の期間に加えて選ぶ</summary>
    Private Sub btn期間_追加_Click(sender As Object, e As EventArgs) Handles btn期間_追加.Click
        ' Closing the dialog without OK adds nothing.
        Dim d = New 期間指定
        If d.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The item text joins start and end dates with "～" and appends the last second of the day
        ' to the end date, so the whole end day falls inside the period.
        Dim s = d.開始日.Value.ToString("yyyy/MM/dd") & "～" & d.終了日.Value.ToString("yyyy/MM/dd") & " 23:59:59"
        ' An existing identical period is not added twice, but it is still selected.
        If Not フィルタ条件_期間.Items.Contains(s) Then フィルタ条件_期間.Items.Add(s)
        フィルタ条件_期間.SelectedItem = s
    End Sub

    Private Sub btn期間_削除_Click(sender As Object, e As EventArgs) Handles btn期間_削除.Click
        ' Without a selected period there is nothing to remove.
        If フィルタ条件_期間.SelectedItem Is Nothing Then Exit Sub
        フィルタ条件_期間.Items.Remove(フィルタ条件_期間.SelectedItem)
    End Sub

    ''' <summary>保存したフィルタ条件を捨てて既定値に戻す</summary>
    Private Sub btn既定値_Click(sender As Object, e As EventArgs) Handles btn既定値.Click
        ' The saved filter settings file under AdminData is deleted first, so the following reload
        ' cannot pick it up again.
        Dim f = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog\CATLogAanalysis.FilterSettings.xml"
        If File.Exists(f) Then File.Delete(f)
        フィルタ条件を読み込み()
        フィルタ条件の有効無効()
    End Sub

    ''' <summary>
    ''' The on-screen conditions are bound into フィルタ条件 first, so the clipboard reflects what is
    ''' shown. Each pair becomes a tab-separated line, which pastes into a spreadsheet as two
    ''' columns.
    ''' </summary>
    Private Sub menuフィルタ条件をコピー_Click(sender As Object, e As EventArgs) Handles menuフィルタ条件をコピー.Click
        フィルタ条件_バインド()
        Clipboard.SetText(String.Join(vbCrLf, フィルタ条件.Select(Function(x) x.Key & vbTab & x.Value)))
    End Sub
#End Region

#Region "上位表示"
    ''' <summary>
    ''' The list is rebound only when logs are loaded, so that the top-ranking trim in 表示中のログ is
    ''' applied or removed.
    ''' </summary>
    Private Sub ck上位表示_CheckedChanged(sender As Object, e As EventArgs) Handles ck上位表示.CheckedChanged
        gp表示方法.Enabled = ck上位表示.Checked
        If CATログModel.CATログc IsNot Nothing Then lvCATログ_バインド()
    End Sub

    ''' <summary>
    ''' Only Enter rebinds. Marking it handled stops further processing of the key, and other keys
    ''' are typed normally.
    ''' </summary>
    Private Sub txt上位表示_KeyDown(sender As Object, e As KeyEventArgs) Handles txt上位表示_人数.KeyDown, txt上位表示_割合.KeyDown
        If e.KeyCode <> Keys.Return Then Exit Sub
        e.Handled = True
        lvCATログ_バインド()
    End Sub

    ''' <summary>起動元の範囲（全体・スクール・コース・大学生協）で、選んだOffice区分の最新のランキングを表示する</summary>
    Private Async Sub btn最新のランキング_Click(sender As Object, e As EventArgs) Handles btn最新のランキング.Click
        ' "すべて" or no choice queries all three Office区分 in turn; otherwise only the chosen one is
        ' queried.
        Dim k = CommonCode.グループボックス選択項目取得(gpOffice区分)
        Dim Office区分c = If(k = "すべて" OrElse k = "", {"Word", "Excel", "PowerPoint"}, {k})
        Dim 割合 As Double? = Nothing, 順位 As Integer? = Nothing
        ' At most one of 順位 and 割合 is set, depending on the radio button; both stay Nothing when
        ' top display is off or the text isn't numeric.
        If ck上位表示.Checked AndAlso rb上位表示方法_人数.Checked AndAlso IsNumeric(txt上位表示_人数.Text) Then 順位 = CInt(txt上位表示_人数.Text)
        If ck上位表示.Checked AndAlso rb上位表示方法_割合.Checked AndAlso IsNumeric(txt上位表示_割合.Text) Then 割合 = CDbl(txt上位表示_割合.Text)
        Dim m = CATログModel
        Dim logs As New List(Of psService.CATログ)
        Dim sr As New ServiceClientRun
        ' One download per Office区分, with results appended in that order.
        For Each o In Office区分c
            ' The same download is repeated after a ServiceClientRunException until a call
            ' succeeds; Exit Do leaves only after the results have been added.
            Do
                Try
                    Dim c As psService.CATログ()
                    ' The service method follows the invoker's scope: the school case uses the
                    ' first school key, the co-op cases use 集計単位1 or 集計単位2, and any other invoker
                    ' uses the first course key.
                    Select Case m_Invoker
                        Case CATManager.Invoker区分.研究開発
                            c = Await sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログ_AllAsync(id, pw, m.科目ID, o, 割合, 順位), "ランキングをダウンロードしています")
                        Case CATManager.Invoker区分.研究開発_スクール
                            c = Await sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログ_スクールIDAsync(id, pw, m.科目ID, o, m.スクールc.First.Key, 割合, 順位), "ランキングをダウンロードしています")
                        Case CATManager.Invoker区分.大学生協_全国
                            c = Await sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログ_全国大学生協Async(id, pw, m.科目ID, o, 割合, 順位), "ランキングをダウンロードしています")
                        Case CATManager.Invoker区分.大学生協_事業連合
                            c = Await sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログ_大学生協事業連合Async(id, pw, m.科目ID, o, m.集計単位1, 割合, 順位), "ランキングをダウンロードしています")
                        Case CATManager.Invoker区分.大学生協_会員生協
                            c = Await sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログ_大学生協会員生協Async(id, pw, m.科目ID, o, m.集計単位2, 割合, 順位), "ランキングをダウンロードしています")
                        Case Else
                            c = Await sr.RunFuncAsync(Of psService.CATログ())(Function(id, pw) psApp.Service.GetCATログ_コースIDAsync(id, pw, m.科目ID, o, m.コースc.Keys.First, 割合, 順位), "ランキングをダウンロードしています")
                    End Select
                    logs.AddRange(c)
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try
            Loop
        Next
        分析結果を表示("最新のランキング", {"Office区分", "ランク", "総数", "偏差値", "能力", "氏名", "スクールID", "利用者ID", "試験開始時間"},
            logs.Select(Function(x) New Object() {x.Office区分, x.ランク, x.総数, 小数点以下文字列表現(x.偏差値.GetValueOrDefault, 2), x.能力, x.氏名, x.スクールID, x.利用者ID, x.試験開始時間?.ToLocalTime}))
    End Sub
#End Region

#Region "ログの一覧"
    Private Sub lvCATログ_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvCATログ.ColumnClick
        ' The clicked column becomes the sort key before re-sorting.
        lvCATログItemSorter.Column = e.Column
        lvCATログ.Sort()
    End Sub

    ''' <summary>選んだログの詳細ログ（解答ごと）と能力値の推移グラフ、学習記録を表示する</summary>
    Private Sub lvCATログ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCATログ.SelectedIndexChanged
        Dim logs = 選択されたCATログ
        ' Each detail row is tagged with its parent log's ID, so rows from several selected logs
        ' stay distinguishable in one list.
        Dim details = logs.SelectMany(Function(x) 詳細ログ(x).Select(Function(d) New With {x.CATログID, d})).ToArray
        ListViewに表示(lvCAT詳細ログ, {"CATログID", "NO", "問題ID", "学習分野", "学習内容", "問題状態", "問題滞在時間", "識別力", "難易度", "theta", "info", "収束値"},
            details.Select(Function(x) New Object() {x.CATログID, x.d.NO, x.d.問題ID, x.d.学習分野, x.d.学習内容, x.d.問題状態, x.d.問題滞在時間, x.d.識別力, x.d.難易度, 小数点以下文字列表現(x.d.theta, 4), 小数点以下文字列表現(x.d.info, 4), 小数点以下文字列表現(x.d.収束値, 4)}))
        ' Learning records are flattened the same way across all selected logs.
        ListViewに表示(lv学習記録, {"CATログID", "科目ID", "科目名", "最終学習日", "最終学習時間", "学習時間"},
            logs.SelectMany(Function(x) 学習記録(x).Select(Function(r) New Object() {x.CATログID, r.科目ID, r.科目名, r.最終学習日, r.最終学習時間, r.学習時間})))
        能力値の推移を描く()
    End Sub

    Private Sub 能力値の推移を描く()
        ' The chart is rebuilt from scratch: one line series per selected log, named by its ID,
        ' plotting theta against answer number NO.
        Chart1.Series.Clear()
        For Each log In 選択されたCATログ
            Dim s = Chart1.Series.Add(CStr(log.CATログID))
            s.ChartType = DataVisualization.Charting.SeriesChartType.Line
            For Each d In 詳細ログ(log)
                s.Points.AddXY(d.NO, d.theta)
            Next
        Next
        With Chart1.ChartAreas(0).AxisY
            ' A fixed range of −4 to 4 makes several logs comparable; NaN returns the axis to
            ' automatic scaling.
            If ckグラフのスケールを揃える.Checked Then
                .Minimum = -4 : .Maximum = 4
            Else
                .Minimum = Double.NaN : .Maximum = Double.NaN
            End If
        End With
    End Sub

    ''' <summary>
    ''' Toggling the scale option only redraws; the selection is unchanged.
    ''' </summary>
    Private Sub ckグラフのスケールを揃える_CheckedChanged(sender As Object, e As EventArgs) Handles ckグラフのスケールを揃える.CheckedChanged
        能力値の推移を描く()
    End Sub

    Private Sub lvCATログ_DoubleClick(sender As Object, e As EventArgs) Handles lvCATログ.DoubleClick, menuデータ表示.Click
        ' With no selection, every displayed log (filter and top trim applied) is shown; otherwise
        ' the selected logs are shown.
        Dim logs = If(lvCATログ.SelectedItems.Count = 0, 表示中のログ, 選択されたCATログ)
        分析結果を表示("データ表示", {"CATログID", "科目ID", "Office区分", "利用者識別子", "氏名", "学年", "試験開始時間", "試験終了時間", "試験実施時間_秒", "試験終了区分", "反応項目数", "正答数", "開始能力", "能力", "偏差値", "収束値", "情報量", "対象外"},
            logs.Select(Function(x) New Object() {x.CATログID, x.科目ID, x.Office区分, x.利用者識別子文字列, x.氏名, x.学年, x.試験開始時間?.ToLocalTime, x.試験終了時間?.ToLocalTime, x.試験実施時間_秒, x.試験終了区分, x.反応項目数, x.正答数, x.開始能力, x.能力, x.偏差値, x.収束値, 小数点以下文字列表現(x.情報量, 4), x.対象外}))
    End Sub

    ''' <summary>
    ''' A log without survey answers uses an empty dictionary and so adds no rows.
    ''' </summary>
    Private Sub menuアンケート表示_Click(sender As Object, e As EventArgs) Handles menuアンケート表示.Click
        分析結果を表示("アンケート表示", {"CATログID", "氏名", "項目", "回答"},
            選択されたCATログ.SelectMany(Function(x) If(x.アンケートDic, New Dictionary(Of String, String)).Select(Function(a) New Object() {x.CATログID, x.氏名, a.Key, a.Value})))
    End Sub
#End Region

#Region "統計量"
    ''' <summary>
    ''' Statistics are grouped by Office区分 over the displayed logs; a missing 能力 enters the
    ''' statistics as 0.
    ''' </summary>
    Private Sub menu統計量表示_能力値_Click(sender As Object, e As EventArgs) Handles menu統計量表示_能力値.Click
        分析結果を表示("統計量（能力値）", {"Office区分", "件数", "最小値", "最大値", "中央値", "平均値", "標準偏差"},
            表示中のログ.GroupBy(Function(x) x.Office区分).Select(Function(g) 統計量(g.Key, g.Select(Function(x) x.能力.GetValueOrDefault))))
    End Sub

    ''' <summary>
    ''' Same grouping as the ability statistics, applied to 情報量.
    ''' </summary>
    Private Sub menu統計量表示_情報量_Click(sender As Object, e As EventArgs) Handles menu統計量表示_情報量.Click
        分析結果を表示("統計量（情報量）", {"Office区分", "件数", "最小値", "最大値", "中央値", "平均値", "標準偏差"},
            表示中のログ.GroupBy(Function(x) x.Office区分).Select(Function(g) 統計量(g.Key, g.Select(Function(x) x.情報量))))
    End Sub
#End Region

#Region "分析"
    ''' <summary>アイテム（問題）ごとの出題数・正答率・平均滞在時間と識別力・難易度</summary>
    Private Sub menuアイテム分析_Click(sender As Object, e As EventArgs) Handles menuアイテム分析.Click
        ' Details of the displayed logs, narrowed to the chosen Office区分, are grouped per 問題ID in
        ' ascending order. Office区分, 学習内容, 識別力 and 難易度 come from the group's first detail, a
        ' correct answer is response = 1, and the rate is correct over count, e.g. 3 of 4 gives
        ' 0.7500.
        Dim d = Office区分のログ(表示中のログ).SelectMany(Function(x) 詳細ログ(x)).ToArray
        分析結果を表示("アイテム分析", {"問題ID", "Office区分", "学習内容", "出題数", "正答数", "正答率", "平均滞在時間", "識別力", "難易度"},
            d.GroupBy(Function(x) x.問題ID).OrderBy(Function(g) g.Key).Select(Function(g) New Object() {g.Key, g.First.Office区分, g.First.学習内容, g.Count, g.Count(Function(x) x.response = 1),
                小数点以下文字列表現(g.Count(Function(x) x.response = 1) / g.Count, 4), 小数点以下文字列表現(g.Average(Function(x) x.問題滞在時間), 1), g.First.識別力, g.First.難易度}))
    End Sub

    ''' <summary>アンケートの項目と回答ごとの件数と平均能力（苦手意識と能力）</summary>
    Private Sub menuアンケート分析_Click(sender As Object, e As EventArgs) Handles menuアンケート分析.Click
        ' The 氏名 and ハンドルネーム entries are left out, so only the other survey items are tallied. The
        ' group key uses Key fields so groups compare by value. Rows sort by Office区分 then item;
        ' answers within an item keep first-seen order; missing 能力 and 偏差値 count as 0.
        Dim rows = Office区分のログ(表示中のログ).Where(Function(x) x.アンケートDic IsNot Nothing).
            SelectMany(Function(x) x.アンケートDic.Where(Function(a) a.Key <> "氏名" AndAlso a.Key <> "ハンドルネーム").Select(Function(a) New With {x.Office区分, a.Key, a.Value, .能力 = x.能力.GetValueOrDefault, .偏差値 = x.偏差値.GetValueOrDefault})).
            GroupBy(Function(x) New With {Key x.Office区分, Key x.Key, Key x.Value}).OrderBy(Function(g) g.Key.Office区分).ThenBy(Function(g) g.Key.Key)
        分析結果を表示("アンケート分析", {"Office区分", "項目", "回答", "件数", "平均能力", "平均偏差値"},
            rows.Select(Function(g) New Object() {g.Key.Office区分, g.Key.Key, g.Key.Value, g.Count, 小数点以下文字列表現(g.Average(Function(x) x.能力), 4), 小数点以下文字列表現(g.Average(Function(x) x.偏差値), 2)}))
    End Sub

    ''' <summary>偏差値の分布（Office区分ごとのヒストグラム）</summary>
    Private Sub menuグラフ分析_Click(sender As Object, e As EventArgs) Handles menuグラフ分析.Click
        Dim logs = Office区分のログ(表示中のログ)
        ' With no logs after narrowing, a message is shown and no result form opens.
        If logs.Length = 0 Then MsgBox("CATログがありません") : Exit Sub
        Dim h As New ヒストグラムManager(0)
        h.データ_バインド("偏差値", logs.GroupBy(Function(x) x.Office区分).Select(Function(g) New ヒストグラムデータ With {.データ名 = g.Key, .データ = g.Select(Function(x) x.偏差値.GetValueOrDefault).ToArray}).ToArray)
        ' The histogram table's column names become the list columns, and each DataRow's values
        ' become a row.
        Dim dt = h.GetDataTable
        分析結果を表示("グラフ分析（偏差値の分布）", dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray, dt.Rows.Cast(Of DataRow).Select(Function(r) r.ItemArray))
        ' The chart is added to 直前の分析結果, which was set to this analysis's form just above. Each
        ' table column after the first becomes a column series, with the first column's value as
        ' X.
        Dim chart As New DataVisualization.Charting.Chart With {.Dock = DockStyle.Bottom, .Height = 250}
        chart.ChartAreas.Add(New DataVisualization.Charting.ChartArea("ChartArea1"))
        For i = 1 To dt.Columns.Count - 1
            Dim s = chart.Series.Add(dt.Columns(i).ColumnName)
            s.ChartType = DataVisualization.Charting.SeriesChartType.Column
            For Each r As DataRow In dt.Rows
                s.Points.AddXY(r(0), r(i))
            Next
        Next
        直前の分析結果.Controls.Add(chart)
    End Sub

    ''' <summary>解答数（NO）ごとの平均情報量・平均収束値・その時点の能力値と最終能力値の差の平均</summary>
    Private Sub menu情報量分析_Click(sender As Object, e As EventArgs) Handles menu情報量分析.Click
        ' Each detail is paired with its log's final ability. The cumulative column takes, for
        ' answer number k, every narrowed log's sum of info over NO ≤ k and averages those sums
        ' over all logs, including ones that ended earlier. For example, A has 0.5 and 0.4 at NO 1
        ' and 2, and B has 0.6 at NO 1 only: at NO 2 the cumulative average is (0.9+0.6)/2 = 0.75,
        ' while the average info is 0.4.
        Dim d = Office区分のログ(表示中のログ).SelectMany(Function(x) 詳細ログ(x).Select(Function(y) New With {y, .最終 = x.能力.GetValueOrDefault})).ToArray
        分析結果を表示("情報量分析", {"NO", "件数", "平均情報量", "平均累積情報量", "平均収束値"},
            d.GroupBy(Function(x) x.y.NO).OrderBy(Function(g) g.Key).Select(Function(g) New Object() {g.Key, g.Count, 小数点以下文字列表現(g.Average(Function(x) x.y.info), 4),
                小数点以下文字列表現(Office区分のログ(表示中のログ).Average(Function(x) 詳細ログ(x).Where(Function(y) y.NO <= g.Key).Sum(Function(y) y.info)), 4), 小数点以下文字列表現(g.Average(Function(x) x.y.収束値), 4)}))
    End Sub

    ''' <summary>終了条件を項目数NOにしたときの収束値と、最終能力値との差（平均・最大）</summary>
    Private Sub menu終了条件分析_Click(sender As Object, e As EventArgs) Handles menu終了条件分析.Click
        ' 差 is the distance between the estimate after that item and the log's final ability
        ' (missing counts as 0). For example, theta 0.8 and final 1.1 give 0.3. Grouping by NO
        ' shows how far off the result would be if the test stopped there.
        Dim d = Office区分のログ(表示中のログ).SelectMany(Function(x) 詳細ログ(x).Select(Function(y) New With {y, .差 = Math.Abs(y.theta - x.能力.GetValueOrDefault)})).ToArray
        分析結果を表示("終了条件分析", {"項目数", "件数", "平均収束値", "最大収束値", "能力値の差_平均", "能力値の差_最大"},
            d.GroupBy(Function(x) x.y.NO).OrderBy(Function(g) g.Key).Select(Function(g) New Object() {g.Key, g.Count, 小数点以下文字列表現(g.Average(Function(x) x.y.収束値), 4), 小数点以下文字列表現(g.Max(Function(x) x.y.収束値), 4),
                小数点以下文字列表現(g.Average(Function(x) x.差), 4), 小数点以下文字列表現(g.Max(Function(x) x.差), 4)}))
    End Sub

    ''' <summary>同じ利用者のOffice区分どうしの能力値の相関係数（CATOffice区分相関）</summary>
    Private Sub menuOffice区分相関分析_Click(sender As Object, e As EventArgs) Handles menuOffice区分相関分析.Click
        ' One dictionary per user identifier, mapping each Office区分 to the ability of that user's
        ' latest log by start time, with a missing ability taken as 0.
        Dim 利用者 = 表示中のログ.GroupBy(Function(x) x.利用者識別子文字列).Select(Function(g) g.GroupBy(Function(x) x.Office区分).ToDictionary(Function(o) o.Key, Function(o) o.OrderBy(Function(x) x.試験開始時間).Last.能力.GetValueOrDefault)).ToArray
        Dim 区分c = {"Word", "Excel", "PowerPoint"}
        ' Pearson correlation over users who have both areas. Fewer than 2 such users, or no
        ' spread in either area, gives NaN; an area paired with itself gives 1 when it has spread.
        Dim 相関 = Function(a As String, b As String) As Double
                     Dim p = 利用者.Where(Function(u) u.ContainsKey(a) AndAlso u.ContainsKey(b)).Select(Function(u) New With {.x = u(a), .y = u(b)}).ToArray
                     If p.Length < 2 Then Return Double.NaN
                     Dim mx = p.Average(Function(v) v.x), my = p.Average(Function(v) v.y)
                     Dim sxy = p.Sum(Function(v) (v.x - mx) * (v.y - my)), sxx = p.Sum(Function(v) (v.x - mx) ^ 2), syy = p.Sum(Function(v) (v.y - my) ^ 2)
                     Return If(sxx = 0 OrElse syy = 0, Double.NaN, sxy / Math.Sqrt(sxx * syy))
                 End Function
        ' Builds a 3×3 matrix, one row per Office区分, with a column for each of the three.
        Dim c = 区分c.Select(Function(k) New CATOffice区分相関 With {.Office区分 = k, .Word = 相関(k, "Word"), .Excel = 相関(k, "Excel"), .PowerPoint = 相関(k, "PowerPoint")}).ToArray
        分析結果を表示("Office区分相関分析", {"Office区分", "Word", "Excel", "PowerPoint"},
            c.Select(Function(x) New Object() {x.Office区分, 小数点以下文字列表現(x.Word, 4), 小数点以下文字列表現(x.Excel, 4), 小数点以下文字列表現(x.PowerPoint, 4)}))
    End Sub
#End Region

#Region "CSV出力"
    Private Sub menuCSV出力_CATログ_Click(sender As Object, e As EventArgs) Handles menuCSV出力_CATログ.Click
        ' Exports the main list exactly as displayed, in its current sort and columns, instead of
        ' building rows from the model.
        Dim f = CommonCode.CSV出力先を取得("CATログ")
        If f <> "" Then CommonCode.ExportCSVFromListViewItems(lvCATログ, f)
    End Sub

    Private Sub menuCSV出力_CAT詳細ログ_Click(sender As Object, e As EventArgs) Handles menuCSV出力_CAT詳細ログ.Click
        ' The selected logs are used if any; otherwise every displayed log.
        Dim logs = If(lvCATログ.SelectedItems.Count = 0, 表示中のログ, 選択されたCATログ)
        CSV出力("CAT詳細ログ", {"CATログID", "利用者識別子", "Office区分", "NO", "問題ID", "学習分野", "学習内容", "問題状態", "問題滞在時間", "識別力", "難易度", "response", "theta", "info", "収束値"},
            logs.SelectMany(Function(x) 詳細ログ(x).Select(Function(d) New Object() {x.CATログID, x.利用者識別子文字列, x.Office区分, d.NO, d.問題ID, d.学習分野, d.学習内容, d.問題状態, d.問題滞在時間, d.識別力, d.難易度, d.response, d.theta, d.info, d.収束値})))
    End Sub

    Private Sub menuCSV出力_学習記録_Click(sender As Object, e As EventArgs) Handles menuCSV出力_学習記録.Click
        Dim logs = If(lvCATログ.SelectedItems.Count = 0, 表示中のログ, 選択されたCATログ)
        CSV出力("学習記録", {"CATログID", "利用者識別子", "科目ID", "科目名", "WindowsVersion", "OfficeVersion", "最終学習日", "最終学習時間", "学習時間"},
            logs.SelectMany(Function(x) 学習記録(x).Select(Function(r) New Object() {x.CATログID, x.利用者識別子文字列, r.科目ID, r.科目名, r.WindowsVersion, r.OfficeVersion, r.最終学習日, r.最終学習時間, r.学習時間})))
    End Sub
#End Region

#Region "開く・保存"
    ''' <summary>
    ''' The dialog starts at the current local file's folder and name and returns an empty string
    ''' when not confirmed.
    ''' </summary>
    Private Function ファイルダイアログ(ByVal d As FileDialog) As String
        d.InitialDirectory = Path.GetDirectoryName(ローカルファイルパス)
        d.Filter = "CATログ(*.xml)|*.xml"
        d.FileName = Path.GetFileName(ローカルファイルパス)
        Return If(d.ShowDialog(Me) = DialogResult.OK, d.FileName, "")
    End Function

    Private Sub menu開く_Click(sender As Object, e As EventArgs) Handles menu開く.Click
        Dim f = ファイルダイアログ(New OpenFileDialog)
        If f <> "" Then モデルを開く(f)
    End Sub

    Public Sub モデルを開く(ByVal ファイル As String)
        ' The loaded model replaces the current one only when 科目ID matches; otherwise a message is
        ' shown and the current model is kept. After a switch the unsaved flag is cleared and the
        ' list rebound.
        Dim m = CommonCode.DataContract非シリアル化(Of CATログModel)(ファイル)
        If m.科目ID <> CATログModel.科目ID Then MsgBox("科目が違うCATログです") : Exit Sub
        CATログModel = m
        ローカルファイルに保存が必要 = False
        lvCATログ_バインド()
    End Sub

    Private Sub menu名前を付けて保存_Click(sender As Object, e As EventArgs) Handles menu名前を付けて保存.Click
        ' Saving under another name leaves the unsaved flag set, since only ローカルファイルパス counts as
        ' the local copy.
        Dim f = ファイルダイアログ(New SaveFileDialog)
        If f = "" Then Exit Sub
        CommonCode.DataContractシリアル化(CATログModel, f)
        If f = ローカルファイルパス Then ローカルファイルに保存が必要 = False
    End Sub

    ''' <summary>保存してある別のCATログ（モデル）と比べ、このモデルにないログを加えるか、対象外を写すかを選ぶ</summary>
    Private Sub menuCATログモデルを比較編集_Click(sender As Object, e As EventArgs) Handles menuCATログモデルを比較編集.Click
        Dim f = ファイルダイアログ(New OpenFileDialog)
        If f <> "" Then モデルを比較編集(CommonCode.DataContract非シリアル化(Of CATログModel)(f))
    End Sub

    Public Sub モデルを比較編集(ByVal other As CATログModel)
        ' A missing collection on either side is treated as empty.
        Dim mine = If(CATログModel.CATログc, {}), theirs = If(other.CATログc, {})
        ' The union of IDs from both models, ascending, gives one comparison row per ID; a side
        ' lacking the log shows False and Nothing in its columns.
        Dim ids = mine.Select(Function(x) x.CATログID).Union(theirs.Select(Function(x) x.CATログID)).OrderBy(Function(x) x)
        分析結果を表示("CATログ（モデル）の比較", {"CATログID", "このモデル", "比較するモデル", "偏差値", "比較するモデルの偏差値", "対象外", "比較するモデルの対象外"},
            ids.Select(Function(id)
                           Dim a = mine.FirstOrDefault(Function(x) x.CATログID = id), b = theirs.FirstOrDefault(Function(x) x.CATログID = id)
                           Return New Object() {id, a IsNot Nothing, b IsNot Nothing, a?.偏差値, b?.偏差値, a?.対象外, b?.対象外}
                       End Function))
        ' Logs present only in the other model, matched by ID.
        Dim 追加 = theirs.Where(Function(x) Not mine.Any(Function(y) y.CATログID = x.CATログID)).ToArray
        Select Case MsgBox("比較するモデルにだけあるログ（" & 追加.Length & "件）を加え、対象外を比較するモデルに合わせますか？", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes
                ' On Yes, this model's logs are changed in place: 対象外 is copied for IDs found in
                ' both. Then the added logs are merged and sorted by ID, and the filtered
                ' collection is cleared so the display falls back to the full list. Finally the
                ' model is marked unsaved.
                For Each x In mine
                    Dim b = theirs.FirstOrDefault(Function(y) y.CATログID = x.CATログID)
                    If b IsNot Nothing Then x.対象外 = b.対象外
                Next
                CATログModel.CATログc = mine.Concat(追加).OrderBy(Function(x) x.CATログID).ToArray
                CATログModel.CATログc_フィルタ適用 = Nothing
                ローカルファイルに保存が必要 = True
                lvCATログ_バインド()
        End Select
    End Sub
#End Region

#Region "対象・削除"
    ''' <summary>
    ''' The selected logs come from CATログc. The entry with the same ID in the filtered collection
    ''' gets the same flag, so both collections agree whichever one is displayed.
    ''' </summary>
    Private Sub 対象外にする(ByVal 対象外 As Boolean)
        For Each x In 選択されたCATログ
            x.対象外 = 対象外
            Dim y = If(CATログModel.CATログc_フィルタ適用, {}).FirstOrDefault(Function(z) z.CATログID = x.CATログID)
            If y IsNot Nothing Then y.対象外 = 対象外
        Next
        ローカルファイルに保存が必要 = True
        lvCATログ_バインド()
    End Sub

    Private Sub menu対象外_Click(sender As Object, e As EventArgs) Handles menu対象外.Click
        対象外にする(True)
    End Sub

    Private Sub menu対象_Click(sender As Object, e As EventArgs) Handles menu対象.Click
        対象外にする(False)
    End Sub

    ''' <summary>選んだログをサーバーで削除し（取り消せる削除）、一覧から除く</summary>
    Private Async Sub menu削除_Click(sender As Object, e As EventArgs) Handles menu削除.Click
        ' Nothing happens with no selection or when the confirmation isn't OK.
        Dim ids = 選択されたCATログ.Select(Function(x) x.CATログID).ToArray
        If ids.Length = 0 OrElse MsgBox(ids.Length & "件のCATログを削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        ' The service's delete method is passed as the delegate, so the shared retry and local
        ' cleanup apply.
        Await ログをサーバーで削除(AddressOf psApp.Service.DeleteRangeCATログAsync, ids)
    End Sub

    ''' <summary>スタッフ専用：はい＝完全に削除、いいえ＝削除を取り消す</summary>
    Private Async Sub menu削除_完全_取消_Click(sender As Object, e As EventArgs) Handles menu削除_完全_取消.Click
        ' Cancel does nothing. No undoes deletion on the server, retrying until it succeeds, and
        ' leaves the local lists unchanged.
        Dim ids = 選択されたCATログ.Select(Function(x) x.CATログID).ToArray
        If ids.Length = 0 Then Exit Sub
        Select Case MsgBox("はい：" & ids.Length & "件のCATログを完全に削除します" & vbCrLf & "いいえ：削除を取り消します", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                Await ログをサーバーで削除(AddressOf psApp.Service.DeleteRangePermanentlyCATログAsync, ids)
            Case MsgBoxResult.No
                Dim sr As New ServiceClientRun
                Do
                    Try
                        Await sr.RunSub1Async(Of Integer())(AddressOf psApp.Service.DeleteRangeCancelCATログAsync, ids, "削除を取り消しています")
                        Exit Do
                    Catch ex As ServiceClientRunException
                    End Try
                Loop
        End Select
    End Sub

    ''' <summary>
    ''' The server call is retried until it succeeds. Only then are the IDs removed from both the
    ''' full and the filtered collections, the model marked unsaved, and the list rebound.
    ''' </summary>
    Private Async Function ログをサーバーで削除(ByVal 削除 As Func(Of String, String, Integer(), Task), ByVal ids As Integer()) As Task
        Dim sr As New ServiceClientRun
        Do
            Try
                Await sr.RunSub1Async(Of Integer())(削除, ids, "削除しています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        CATログModel.CATログc = CATログModel.CATログc.Where(Function(x) Not ids.Contains(x.CATログID)).ToArray
        If CATログModel.CATログc_フィルタ適用 IsNot Nothing Then CATログModel.CATログc_フィルタ適用 = CATログModel.CATログc_フィルタ適用.Where(Function(x) Not ids.Contains(x.CATログID)).ToArray
        ローカルファイルに保存が必要 = True
        lvCATログ_バインド()
    End Function

    Private Sub menu大学生協スタッフ管理_Click(sender As Object, e As EventArgs) Handles menu大学生協スタッフ管理.Click
        ' Opens staff management as a modal dialog owned by this form.
        Dim f = New ps大学生協スタッフ管理
        f.ShowDialog(Me)
    End Sub
#End Region

#Region "ツールボタン"
    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        ' Both tool buttons drop their menu from the button's bottom-left corner.
        contextツール.Show(btnツール, New Point(0, btnツール.Height))
    End Sub

    Private Sub btn分析ツール_Click(sender As Object, e As EventArgs) Handles btn分析ツール.Click
        context分析ツール.Show(btn分析ツール, New Point(0, btn分析ツール.Height))
    End Sub
#End Region
End Class
