' ps管理ツール (administration tool): opening (the course data from the premium service, or the saved
' tool's data), closing, and the helpers its tabs share (lists, retries of service calls).
Partial Public Class ps管理ツール

    ''' <summary>The learning logs of the courses' users (学習ログ tab, graphs).</summary>
    Private 学習科目ログc As psService.学習科目ログ() = {}
    ''' <summary>
    ''' Start empty. A saved tool skips データ取得, and its data file carries none of these four, so
    ''' their tabs stay empty.
    ''' </summary>
    Private 学習計画タスクc As psService.学習計画タスク() = {}
    Private スケジュールc As psService.スケジュール() = {}
    Private 試験ログc As psService.試験ログ() = {}

    ''' <summary>
    ''' Data comes first (unless the tool is a saved one). 一覧ビルド must build every list's columns
    ''' before the binders fill rows. The calendar handlers are attached last.
    ''' </summary>
    Private Sub ps管理ツール_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = Dalrorio.DalrorioIcon
        If Not m_ローカル Then データ取得()
        タイトル.Text = "管理ツール - " & psApp.スクール?.スクール名
        lblコース名.Text = コース?.コース名
        ' Names follow the order of the course IDs. An ID not in psApp.コースc gives Nothing, which
        ' String.Join shows as an empty name.
        Dim 名前 = CurrentCourseIDc_Multiple.Select(Function(id) psApp.コースc?.FirstOrDefault(Function(x) x.コースID = id)?.コース名)
        llbl複数コース名.Text = String.Join("、", 名前)
        ' The link is shown only with more than one course.
        llbl複数コース名.Visible = CurrentCourseIDc_Multiple.Length > 1
        lbl管理者情報.Text = If(psApp.管理者 Is Nothing, "", psApp.管理者.管理者名 & "（" & psApp.管理者.管理者ログインID & "）")
        ' A saved tool shows the data it holds; what needs the service stays off.
        For Each c As Control In {btn利用者としてログイン, btn管理ツールを更新, pnUserFooter, btn利用者更新, btn更新c, btnメールサポート更新, SplitContainerカスタム科目メイン, btnCATツール, btnCATランキング}
            c.Enabled = Not m_ローカル
        Next
        一覧ビルド()
        利用者バインド()
        コース設定バインド()
        学習ログバインド()
        ランキングバインド()
        グラフバインド()
        学習計画タブバインド()
        メールサポートバインド()
        カスタム科目バインド()
        試験ログバインド()
        ' Every control in pnCalender gets the mouse-down handler. The DirectCast requires that
        ' each control whose name starts with "T" is a Label, which gets the ContextT menu.
        For Each p In {pnCalender}
            For Each l As Control In p.Controls
                AddHandler l.MouseDown, AddressOf カレンダー_MouseDown
                If l.Name.StartsWith("T") Then DirectCast(l, Label).ContextMenuStrip = ContextT
            Next
        Next
        ' Cleared last, after every binder in the list above, メールサポートバインド included, has run.
        m_メールサポートバインド中 = False
    End Sub

    ''' <summary>The courses (fresh from the school), their users and the learning data of those users.</summary>
    Private Sub データ取得()
        ' ids are the tool's courses. The per-course calls below run once per ID, and SelectMany
        ' joins their results in ID order.
        Dim ids = CurrentCourseIDc_Multiple
        ' Courses, departments and custom subjects are fetched once for the school, not per
        ' course.
        psApp.コースc = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, psService.コース())(AddressOf psApp.Service.GetCoursesBySchoolID, psApp.スクールID, "コースを取得しています"))
        ps運用ツール.学部c = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, psService.学部())(AddressOf psApp.Service.GetDepartments, psApp.スクールID, "学部を取得しています"))
        psApp.カスタム科目c = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of String, psService.カスタム科目())(AddressOf psApp.Service.GetCustomSubjectsBySchoolID, psApp.スクールID, "カスタム科目を取得しています"))
        コース利用者c = ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.利用者())(AddressOf psApp.Service.GetUsersByCourseID, id, "利用者を取得しています"))).ToArray
        学習科目ログc = ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.学習科目ログ())(AddressOf psApp.Service.Get学習科目ログByコースID, id, "学習ログを取得しています"))).ToArray
        ' Nothing is passed unchanged as the subject argument of the point and clear calls.
        Dim 科目ID As String() = Nothing
        ' Points of every course, grouped next into the dictionary by 科目ID that the rankings read.
        Dim ポイント = ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String(), psService.ポイントサマリー())(AddressOf psApp.Service.GetRangeポイントサマリーByコースID, id, 科目ID, "ポイントを取得しています"))).ToArray
        ポイントサマリー科目c = ポイント.GroupBy(Function(x) x.科目ID).ToDictionary(Function(g) g.Key, Function(g) g.ToArray)
        クリアc = ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String(), psService.クリア())(AddressOf psApp.Service.GetクリアByコースID, id, 科目ID, "クリアを取得しています"))).ToArray
        学習計画c = ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.学習計画())(AddressOf psApp.Service.Get学習計画ByコースID, id, "学習計画を取得しています"))).ToArray
        ' The IDs of all the courses' plans; their tasks come in a single call.
        Dim 計画ID = 学習計画c.Select(Function(x) x.学習計画ID).ToArray
        学習計画タスクc = ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer(), psService.学習計画タスク())(AddressOf psApp.Service.GetRange学習計画タスク, 計画ID, "学習計画タスクを取得しています"))
        スケジュールc = ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.スケジュール())(AddressOf psApp.Service.Getスケジュール, id, "スケジュールを取得しています"))).ToArray
        試験ログc = If(ダウンロードする("試験ログ"), ids.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc1(Of Integer, psService.試験ログ())(AddressOf psApp.Service.Get試験ログByコースID, id, "試験ログを取得しています"))).ToArray, {})
    End Sub

    ''' <summary>One course has every log; several courses have the question and exam logs ps複数コースダウンロードアイテム追加 ticked (追加ダウンロードアイテム).</summary>
    Private Function ダウンロードする(ByVal アイテム As String) As Boolean
        ' One course gives True for any item. With three courses and 追加ダウンロードアイテム {"問題ログ"}, 問題ログ
        ' is True and 試験ログ False. A Nothing list gives False whenever there are several courses.
        Return CurrentCourseIDc_Multiple.Length = 1 OrElse If(追加ダウンロードアイテム, {}).Contains(アイテム)
    End Function

    ''' <summary>Pending mail-support changes are offered for saving before the tool closes.</summary>
    Private Sub ps管理ツール_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Nothing to ask when no change is pending, or in a saved tool.
        If Not m_メールサポート情報の更新が必要 OrElse m_ローカル Then Exit Sub
        ' Yes saves and lets the form close; No closes without saving; Cancel keeps the form open.
        Select Case MsgBox("メールサポートの設定が変更されています。更新しますか？", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                メールサポート更新()
            Case MsgBoxResult.Cancel
                e.Cancel = True
                m_MyDialogResult = "Cancel"
        End Select
    End Sub

    ''' <summary>The course data in the Shared members belong to this tool only: nothing reads them after it.</summary>
    Private Sub ps管理ツール_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' psApp.コースc and psApp.カスタム科目c are left as they are; only these members are reset.
        m_コース選択からの呼び出し = False
        コース利用者c = {}
        学習計画c = {}
        クリアc = {}
        ポイントサマリー科目c = New Dictionary(Of String, psService.ポイントサマリー())
    End Sub

    ''' <summary>Feedback with this screen's image (its Owner) attached.</summary>
    Private Sub btnナレローへのフィードバック_Click(sender As Object, e As EventArgs) Handles btnナレローへのフィードバック.Click
        ' The Invoker names the calling screen, and the dialog is owned by this form.
        Using dlg As New psフィードバック(psフィードバック.Invoker.ps管理ツール)
            dlg.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Both buttons close with "Cancel", which StartUp handles as neither of its two named results.
    ''' </summary>
    Private Sub btn終了_Click(sender As Object, e As EventArgs) Handles btn終了.Click, btnFinish.Click
        閉じる("Cancel")
    End Sub

    ''' <summary>The names of the tool's courses, one a line (as the CAT tools' link shows them).</summary>
    Private Sub llbl複数コース名_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbl複数コース名.LinkClicked
        ' An ID not in psApp.コースc passes Nothing as its name.
        MsgBox(CommonCode.複数コース名(CurrentCourseIDc_Multiple.Select(Function(id) psApp.コースc?.FirstOrDefault(Function(x) x.コースID = id)?.コース名).ToArray))
    End Sub

#Region "共通"

    ''' <summary>
    ''' Columns of a list and its sorter: "名前" sorts as text, "名前#" as a number, "名前@" as a date;
    ''' "名前=0" hides the column (an ID the handlers read back).
    ''' </summary>
    Private Shared Function 一覧の列(ByVal lv As ListView, ByVal ParamArray 列() As String) As ListViewItemComparer
        ' The sorter starts on column 0, ascending, as text. Each spec sets the column's width,
        ' name and sort mode. "利用者ID=0" gives a hidden text column 利用者ID, "利用者ID#" a 90-wide
        ' integer column, and "登録日@" a date column.
        lv.Columns.Clear()
        lv.Items.Clear()
        lv.View = View.Details
        lv.FullRowSelect = True
        Dim sorter As New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        Dim sh As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
        For Each c In 列
            ' Hidden columns have width 0; all others are fixed at 90.
            Dim 幅 = If(c.EndsWith("=0"), 0, 90)
            Dim 名前 = c.Replace("=0", "").TrimEnd("#"c, "@"c)
            ' "#" is tested after "=0" is removed, but "@" on the raw spec, so a spec ending in
            ' "@=0" would sort as text.
            Dim mode = If(c.Replace("=0", "").EndsWith("#"), ListViewItemComparer.ComparerMode.Integer,
                          If(c.EndsWith("@"), ListViewItemComparer.ComparerMode.DateTime, ListViewItemComparer.ComparerMode.String))
            sh.Add(New ColumnHeader With {.Text = 名前, .Width = 幅}, mode)
        Next
        ' The columns with their modes and the sorter go to CommonCode.ListViewビルドヘルパー. The sorter
        ' is returned for the caller to keep.
        CommonCode.ListViewビルドヘルパー(lv, sorter, sh)
        Return sorter
    End Function

    ''' <summary>
    ''' The first value becomes the item's text and the rest its subitems. Nothing, a null Nullable
    ''' included, becomes "", and other values go through CStr.
    ''' </summary>
    Private Shared Function 行(ByVal ParamArray 値() As Object) As ListViewItem
        Return New ListViewItem(値.Select(Function(x) If(x Is Nothing, "", CStr(x))).ToArray)
    End Function

    ''' <summary>
    ''' Only the sort column changes; the order set on the sorter stays. Each list in Handles must
    ''' have a ListViewItemComparer as its sorter.
    ''' </summary>
    Private Sub 一覧_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lv利用者.ColumnClick, lv最新の学習ログ.ColumnClick, lv学習ログ.ColumnClick, lv学習ログ_最新.ColumnClick, lv学習ログなし.ColumnClick, lv問題ログ科目選択.ColumnClick, lv問題ログ.ColumnClick, lv学習計画.ColumnClick, lv学習計画タスク.ColumnClick, lv学習計画タスクALL.ColumnClick, lv常に正解にする問題.ColumnClick, lvカスタム科目.ColumnClick, lvカスタム問題.ColumnClick
        Dim lv = DirectCast(sender, ListView)
        DirectCast(lv.ListViewItemSorter, ListViewItemComparer).Column = e.Column
        lv.Sort()
    End Sub

    Private Sub 一覧ビルド()
        lv利用者ItemSorter = 一覧の列(lv利用者, "利用者ID#", "ログインID", "利用者名", "学部", "コース", "メール1", "メールサポート", "登録日@")
        lv最新の学習ログItemSorter = 一覧の列(lv最新の学習ログ, "利用者ID=0", "ログインID", "利用者名", "最終学習日@", "科目", "学習時間", "習熟度A#", "習熟度B#")
        lv学習ログなしItemSorter = 一覧の列(lv学習ログなし, "利用者ID=0", "ログインID", "利用者名", "登録日@")
        lv学習ログItemSorter = 一覧の列(lv学習ログ, "学習科目ログID=0", "ログインID", "利用者名", "科目", "学習開始時刻@", "学習時間", "問題数#", "習熟度A#", "習熟度B#", "クリア#", "ボーナス#")
        lv学習ログ_最新ItemSorter = 一覧の列(lv学習ログ_最新, "利用者ID=0", "ログインID", "利用者名", "科目", "最終学習日@", "習熟度A#", "習熟度B#")
        lv学習ログ_最新の合計ItemSorter = 一覧の列(lv学習ログ_最新の合計, "利用者ID=0", "ログインID", "利用者名", "学習時間", "学習回数#")
        lv問題ログ科目選択ItemSorter = 一覧の列(lv問題ログ科目選択, "科目ID", "科目名")
        lv問題ログItemSorter = 一覧の列(lv問題ログ, "問題ID#", "学習内容", "正答数#", "誤答数#", "解説数#", "問題時間_秒#")
        lvランキング科目選択ItemSorter = 一覧の列(lvランキング科目選択, "科目ID", "科目名")
        lvランキングItemSorter = 一覧の列(lvランキング, "順位#", "ログインID", "利用者名", "学部", "クリア#", "A#", "B#", "ボーナス#")
        lv学部ランキングItemSorter = 一覧の列(lv学部ランキング, "順位#", "学部", "人数#", "クリア#", "A#", "B#", "ボーナス#")
        ' Check boxes select the graph's subjects and users; グラフ描画 reads CheckedItems.
        lvグラフ科目選択.CheckBoxes = True
        lvグラフ利用者選択.CheckBoxes = True
        一覧の列(lvグラフ科目選択, "科目ID", "科目名")
        lvグラフ利用者選択ItemSorter = 一覧の列(lvグラフ利用者選択, "利用者ID#", "ログインID", "利用者名")
        lv学習計画ItemSorter = 一覧の列(lv学習計画, "学習計画ID=0", "作成日@", "提出済", "提出日@")
        lv学習計画タスクItemSorter = 一覧の列(lv学習計画タスク, "学習計画タスクID=0", "科目", "期日@", "状況")
        lv学習計画タスクALLItemSorter = 一覧の列(lv学習計画タスクALL, "学習計画タスクID=0", "科目", "期日@", "状況", "学習計画ID#")
        lv常に正解にする問題ItemSorter = 一覧の列(lv常に正解にする問題, "科目ID", "問題ID#", "利用者")
        ' These columns match the values カスタム科目バインド puts in each row.
        lvカスタム科目ItemSorter = 一覧の列(lvカスタム科目, "科目ID", "科目名", "試験", "試験時間_分#", "問題数#")
        lvカスタム問題ItemSorter = 一覧の列(lvカスタム問題, "表示順#", "科目ID", "問題ID#", "科目名")
        lv試験ItemSorter = 一覧の列(lv試験, "科目ID", "科目名")
        lv試験ログItemSorter = 一覧の列(lv試験ログ, "試験ログID=0", "ログインID", "利用者名", "科目", "試験開始時間@", "正答数#", "問題数#", "試験終了区分")
    End Sub

    ''' <summary>The courses' subjects: the chosen ones of コース科目, or all the school's subjects.</summary>
    Private ReadOnly Property コース科目c As String()
        Get
            Dim c = コース
            ' With subjects chosen for the course and a non-empty list, that list is used as is:
            ' "A,B" gives {"A","B"}.
            If c IsNot Nothing AndAlso c.コース科目を指定する.GetValueOrDefault AndAlso c.コース科目 <> "" Then Return c.コース科目.Split(","c)
            ' Otherwise the school's subjects are joined by the custom subjects that publish to
            ' the current course, without duplicates. Without a current course the indexer gets
            ' Nothing.
            Return psApp.スクール科目c.Concat(If(psApp.カスタム科目c, {}).Where(Function(x) x(c?.コースID)).Select(Function(x) x.科目ID)).Distinct.ToArray
        End Get
    End Property

    ''' <summary>A subject's name: the subject master's, or the custom subject's.</summary>
    Private Shared Function 科目名(ByVal 科目ID As String) As String
        ' The subject master's name first, then a custom subject's name, and failing both the ID
        ' itself.
        Dim m = Dalrorio.科目マスターc.FindBy科目ID(科目ID)
        If m IsNot Nothing Then Return m.科目名
        Return If(psApp.カスタム科目c?.FirstOrDefault(Function(x) x.科目ID = 科目ID)?.科目名, 科目ID)
    End Function

    Private Function 利用者(ByVal 利用者ID As Integer?) As psService.利用者
        ' A Nothing ID is looked up as 0.
        Return コース利用者c.FirstOrDefault(Function(x) x.利用者ID = 利用者ID.GetValueOrDefault)
    End Function

    ''' <summary>
    ''' Hours are unpadded and minutes and seconds take two digits: 3725 gives "1:02:05" and Nothing
    ''' gives "0:00:00".
    ''' </summary>
    Private Shared Function 時間表示(ByVal 秒 As Integer?) As String
        Dim s = 秒.GetValueOrDefault
        Return s \ 3600 & ":" & Format((s Mod 3600) \ 60, "00") & ":" & Format(s Mod 60, "00")
    End Function
#End Region

End Class
