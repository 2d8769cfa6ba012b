Imports System.Windows.Forms.DataVisualization.Charting

' ps管理ツール: the learning logs of the courses' users (学習ログ tab), their question logs (問題ログ tab),
' the rankings (and per faculty) from their points, and the graphs of their logs.
Partial Public Class ps管理ツール

#Region "学習ログ"
    Private Function 学習時間表示(ByVal 秒 As Integer?) As String
        ' Raw seconds when ck学習時間を秒で表示 is checked, otherwise the h:mm:ss of 時間表示.
        Return If(ck学習時間を秒で表示.Checked, CStr(秒.GetValueOrDefault), 時間表示(秒))
    End Function

    Private Sub 学習ログバインド()
        ' The subject combo is filled only on the first bind, with all subjects as the default.
        ' Later binds keep its items.
        If cmb学習ログ科目選択.Items.Count = 0 Then
            For Each id In コース科目c
                cmb学習ログ科目選択.Items.Add(id)
            Next
            rb学習ログすべての科目.Checked = True
        End If
        ' An empty 科目指定 means every subject.
        Dim 科目指定 = If(rb学習ログ科目指定.Checked, cmb学習ログ科目選択.Text, "")
        ' Newest first. The grouping below relies on this: g.First and s.First are each user's,
        ' and each user-subject's, newest log.
        Dim logs = 学習科目ログc.Where(Function(x) 科目指定 = "" OrElse x.科目ID = 科目指定).OrderByDescending(Function(x) x.学習開始時刻).ToArray

        lv学習ログ.Items.Clear()
        For Each l In logs
            ' A log whose user isn't among the course users shows empty login and name.
            Dim u = 利用者(l.利用者ID)
            ' Start times are shown converted to local time.
            lv学習ログ.Items.Add(行(l.学習科目ログID, u?.利用者ログインID, u?.利用者名, 科目名(l.科目ID), l.学習開始時刻?.ToLocalTime, 学習時間表示(l.学習時間_秒), l.問題数, l.習熟度A, l.習熟度B, l.クリア, l.ボーナスポイント))
        Next
        ' The newest log of each user, of each user and subject, and each user's totals.
        lv最新の学習ログ.Items.Clear()
        lv学習ログ_最新.Items.Clear()
        lv学習ログ_最新の合計.Items.Clear()
        ' Logs with no 利用者ID are grouped under 0.
        For Each g In logs.GroupBy(Function(x) x.利用者ID.GetValueOrDefault)
            Dim u = 利用者(g.Key)
            Dim l = g.First
            lv最新の学習ログ.Items.Add(行(g.Key, u?.利用者ログインID, u?.利用者名, l.学習開始時刻?.ToLocalTime, 科目名(l.科目ID), 学習時間表示(l.学習時間_秒), l.習熟度A, l.習熟度B))
            For Each s In g.GroupBy(Function(x) x.科目ID)
                lv学習ログ_最新.Items.Add(行(g.Key, u?.利用者ログインID, u?.利用者名, 科目名(s.Key), s.First.学習開始時刻?.ToLocalTime, s.First.習熟度A, s.First.習熟度B))
            Next
            ' The total time and the number of the user's logs within the subject filter.
            lv学習ログ_最新の合計.Items.Add(行(g.Key, u?.利用者ログインID, u?.利用者名, 学習時間表示(g.Sum(Function(x) x.学習時間_秒.GetValueOrDefault)), g.Count))
        Next
        lv学習ログなし.Items.Clear()
        ' Users with no log among the filtered logs. With a subject chosen, that means users with
        ' no log of that subject.
        For Each u In コース利用者c.Where(Function(x) Not logs.Any(Function(l) l.利用者ID.GetValueOrDefault = x.利用者ID))
            lv学習ログなし.Items.Add(行(u.利用者ID, u.利用者ログインID, u.利用者名, u.登録日?.ToLocalTime.ToString("yyyy/MM/dd")))
        Next
        lbl学習ログありません.Visible = lv学習ログ.Items.Count = 0
        lbl学習ログありません_最新.Visible = lv学習ログ_最新.Items.Count = 0
        lbl学習ログありません_最新の合計.Visible = lv学習ログ_最新の合計.Items.Count = 0
        lbl学習ログのある利用者.Text = "学習ログのある利用者（" & lv最新の学習ログ.Items.Count & "人）"
        lbl学習ログの無い利用者.Text = "学習ログの無い利用者（" & lv学習ログなし.Items.Count & "人）"
        問題ログバインド()
    End Sub

    Private Sub btnツール_学習ログ_Click(sender As Object, e As EventArgs) Handles btnツール_学習ログ.Click
        ' Opens the menu above the button, as the other tool buttons do.
        contextツール_学習ログ.Show(btnツール_学習ログ, New Point(0, -contextツール_学習ログ.Height))
    End Sub

    Private Sub menuCSV出力_学習ログ_Click(sender As Object, e As EventArgs) Handles menuCSV出力_学習ログ.Click, menu学習ログ_CSV出力.Click
        CSV出力(lv学習ログ, "学習ログ")
    End Sub

    Private Sub menuCSV出力_最新の学習ログ_Click(sender As Object, e As EventArgs) Handles menuCSV出力_最新の学習ログ.Click, menu学習ログ_最新_CSV出力.Click
        CSV出力(lv学習ログ_最新, "最新の学習ログ")
    End Sub

    Private Sub menuCSV出力_最新の学習ログ_合計_Click(sender As Object, e As EventArgs) Handles menuCSV出力_最新の学習ログ_合計.Click, menu学習ログ_最新の合計_CSV出力.Click
        CSV出力(lv学習ログ_最新の合計, "最新の学習ログ_合計")
    End Sub

    Private Sub menuCSV出力_学習ログなし_Click(sender As Object, e As EventArgs) Handles menuCSV出力_学習ログなし.Click, menu学習ログ_学習ログなし_CSV出力.Click
        CSV出力(lv学習ログなし, "学習ログなし")
    End Sub

    ''' <summary>Every user of the courses: the newest log (lv最新の学習ログ), or for a user without one (lv学習ログなし) the user with the log's columns empty.</summary>
    Private Sub menuCSV出力_最新の学習ログ_すべての利用者_Click(sender As Object, e As EventArgs) Handles menuCSV出力_最新の学習ログ_すべての利用者.Click
        ' Every lv最新の学習ログ column is kept. Rows for users without logs fill only the first three
        ' (ID, login ID, name), which both lists share in that order, and leave the rest blank.
        Dim 列 = lv最新の学習ログ.Columns.Cast(Of ColumnHeader).Select(Function(x) x.Text).ToArray
        Dim 行c = lv最新の学習ログ.Items.Cast(Of ListViewItem).Select(Function(x) 列.Select(Function(c, i) CObj(x.SubItems(i).Text)).ToArray).
            Concat(lv学習ログなし.Items.Cast(Of ListViewItem).Select(Function(x) 列.Select(Function(c, i) CObj(If(i < 3, x.SubItems(i).Text, ""))).ToArray))
        行をCSV出力("最新の学習ログ_すべての利用者", 列, 行c)
    End Sub
#End Region

#Region "問題ログ"
    ''' <summary>The question screen's explanation window, of the question chosen last (one at a time, as the question screen keeps it).</summary>
    Private m_解説 As frm_デモ解説

    ''' <summary>The page reads the question logs from the service; for several courses only when ps複数コースダウンロードアイテム追加 ticked 問題ログ.</summary>
    Private ReadOnly Property 問題ログを読む As Boolean
        Get
            ' Never in a saved tool, which has no service data to read.
            Return Not m_ローカル AndAlso ダウンロードする("問題ログ")
        End Get
    End Property

    ''' <summary>
    ''' Rebuilt on each 学習ログバインド. The subject list is refilled, the user combo gets the course users
    ''' with the first selected, and 'all users' is chosen unless the per-user option already is.
    ''' </summary>
    Private Sub 問題ログバインド()
        lv問題ログ科目選択.Items.Clear()
        For Each id In コース科目c
            lv問題ログ科目選択.Items.Add(行(id, 科目名(id)))
        Next
        cmb問題ログ利用者選択.DisplayMember = "利用者名"
        cmb問題ログ利用者選択.Items.Clear()
        cmb問題ログ利用者選択.Items.AddRange(コース利用者c)
        ' With no users the combo has no selection, so per-user mode shows nothing.
        If コース利用者c.Length <> 0 Then cmb問題ログ利用者選択.SelectedIndex = 0
        If Not rb問題ログ利用者選択.Checked Then rb問題ログすべての利用者.Checked = True
        ' Tells whether the page can read question logs at all.
        lbl問題ログメッセージ.Text = If(問題ログを読む, "科目を選択してください", "問題ログはダウンロードしていません")
        問題ログ一覧()
    End Sub

    ''' <summary>The chosen subject's questions that have logs, the logs summed over the courses' users or over the chosen user's.</summary>
    Private Sub 問題ログ一覧() Handles lv問題ログ科目選択.SelectedIndexChanged, rb問題ログ利用者選択.CheckedChanged, cmb問題ログ利用者選択.SelectedIndexChanged
        ' Runs on a change of subject, mode or user. It clears first and fetches only when reading
        ' is on, a subject is chosen, and in per-user mode a user is selected. Each run calls the
        ' service again; nothing is cached.
        lv問題ログ.Items.Clear()
        txt問題文.Text = ""
        Dim u = TryCast(cmb問題ログ利用者選択.SelectedItem, psService.利用者)
        If 問題ログを読む AndAlso lv問題ログ科目選択.SelectedItems.Count <> 0 AndAlso (u IsNot Nothing OrElse Not rb問題ログ利用者選択.Checked) Then
            Dim 科目ID = {lv問題ログ科目選択.SelectedItems(0).Text}
            ' Per user it is one call with that user's ID; for all users, one call per course,
            ' with the results joined.
            Dim logs = If(rb問題ログ利用者選択.Checked,
                ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer(), String(), psService.学習問題ログ())(AddressOf psApp.Service.Get学習問題ログByコース利用者ID_科目ID, {u.利用者ID}, 科目ID, "問題ログを取得しています")),
                CurrentCourseIDc_Multiple.SelectMany(Function(id) ServiceClientRun.再試行(Function(sc) sc.RunFunc2(Of Integer, String(), psService.学習問題ログ())(AddressOf psApp.Service.Get学習問題ログByコースID_科目ID, id, 科目ID, "問題ログを取得しています"))).ToArray)
            ' The subject's local question data supplies 学習内容; without it the column stays empty.
            Dim 問題c = Dalrorio.科目c.FindBy科目ID(科目ID(0))?.問題ALLc
            ' One row per question ID, ascending, with counts summed over the logs. Two logs of
            ' question 5 with 正答数 2 and 1 give 3.
            For Each g In logs.GroupBy(Function(x) x.問題ID).OrderBy(Function(x) x.Key)
                lv問題ログ.Items.Add(行(g.Key, 問題c?.FindBy問題ID(g.Key)?.学習内容, g.Sum(Function(x) x.正答数.GetValueOrDefault), g.Sum(Function(x) x.誤答数.GetValueOrDefault),
                                       g.Sum(Function(x) x.解説数.GetValueOrDefault), g.Sum(Function(x) x.問題時間_秒.GetValueOrDefault)))
            Next
        End If
        lbl問題ログありません.Visible = lv問題ログ.Items.Count = 0
    End Sub

    ''' <summary>The question chosen in lv問題ログ, out of the subject's question data here (Nothing when none is chosen or the subject has no data).</summary>
    Private Function 選択問題() As 問題
        If lv問題ログ.SelectedItems.Count = 0 OrElse lv問題ログ科目選択.SelectedItems.Count = 0 Then Return Nothing
        ' Nothing when the subject has no local data or the question isn't in it.
        Return Dalrorio.科目c.FindBy科目ID(lv問題ログ科目選択.SelectedItems(0).Text)?.問題ALLc.FindBy問題ID(CInt(lv問題ログ.SelectedItems(0).Text))
    End Function

    Private Sub lv問題ログ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv問題ログ.SelectedIndexChanged
        ' The text box is emptied when no question is found.
        txt問題文.Text = If(選択問題()?.問題文, "")
    End Sub

    ''' <summary>The chosen question's explanation, in the window the question screen shows it in.</summary>
    Private Sub btn解説_Click(sender As Object, e As EventArgs) Handles btn解説.Click
        Dim q = 選択問題()
        If q Is Nothing Then MsgBox("問題を選択してください") : Exit Sub
        ' The previous window is closed, so only one stays open.
        If m_解説 IsNot Nothing Then m_解説.Close()
        m_解説 = New frm_デモ解説("デモ解説", q.解説見出)
        ' Owned by the tool, so it stays above it and closes with it.
        m_解説.Owner = Me
        m_解説.Show()
    End Sub
#End Region

#Region "ランキング"
    ''' <summary>A user's or a faculty's points over the course's subjects (ポイントサマリー).</summary>
    Private Class ランキング行
        ''' <summary>
        ''' 人数 is set only for faculty rows; a user row leaves it 0.
        ''' </summary>
        Public 名前 As String, 人数 As Integer, クリア As Integer, A As Integer, B As Integer, ボーナス As Integer
    End Class

    ''' <summary>Ordered as psランキング orders a subject's: clears, then A, B and bonus points, most first.</summary>
    Private Shared Function 順位順(ByVal c As IEnumerable(Of KeyValuePair(Of Object, ランキング行))) As KeyValuePair(Of Object, ランキング行)()
        ' OrderBy is stable, so rows tied on all four values keep their input order and still get
        ' distinct ranks.
        Return c.OrderByDescending(Function(x) x.Value.クリア).ThenByDescending(Function(x) x.Value.A).ThenByDescending(Function(x) x.Value.B).ThenByDescending(Function(x) x.Value.ボーナス).ToArray
    End Function

    Private Sub ランキングバインド()
        Dim 科目 = コース科目c
        lvランキング科目選択.Items.Clear()
        For Each id In 科目
            lvランキング科目選択.Items.Add(行(id, 科目名(id)))
        Next
        ' Only points of the course's subjects count, flattened over the subjects.
        Dim p = ポイントサマリー科目c.Where(Function(x) 科目.Contains(x.Key)).SelectMany(Function(x) x.Value).ToArray
        ' Sums the four values, with Nothing counting as 0.
        Dim 集計 = Function(c As IEnumerable(Of psService.ポイントサマリー)) New ランキング行 With {
            .クリア = c.Sum(Function(x) x.クリア.GetValueOrDefault), .A = c.Sum(Function(x) x.A.GetValueOrDefault),
            .B = c.Sum(Function(x) x.B.GetValueOrDefault), .ボーナス = c.Sum(Function(x) x.ボーナスポイント.GetValueOrDefault)}
        ' Every course user gets a row, even with no points (all zeros).
        Dim 利用者別 = 順位順(コース利用者c.Select(Function(u) New KeyValuePair(Of Object, ランキング行)(u, 集計(p.Where(Function(x) x.利用者ID = u.利用者ID)))))
        ' Top N only when the box is checked and the text is numeric; otherwise every user. "10"
        ' shows the first 10, and 0 or a negative number shows none.
        Dim 上位 = If(ck上位表示.Checked AndAlso IsNumeric(txt上位表示_ランク.Text), CInt(txt上位表示_ランク.Text), Integer.MaxValue)
        lvランキング.Items.Clear()
        ' The rank is the position + 1.
        For i = 0 To Math.Min(利用者別.Length, 上位) - 1
            Dim u = DirectCast(利用者別(i).Key, psService.利用者), r = 利用者別(i).Value
            lvランキング.Items.Add(行(i + 1, u.利用者ログインID, u.利用者名, u.学部名, r.クリア, r.A, r.B, r.ボーナス))
        Next
        lblランキング基準.Text = "コースの科目のクリア、習熟度A、習熟度B、ボーナスポイントの順"
        lblランキング件数.Text = lvランキング.Items.Count & "件"

        ' Faculties are grouped by 学部名, with Nothing as "". The faculty ranking is not cut by the
        ' top-N setting.
        Dim 学部別 = 順位順(コース利用者c.GroupBy(Function(u) If(u.学部名, "")).Select(Function(g)
                                                                                    Dim ids = g.Select(Function(u) u.利用者ID).ToArray
                                                                                    Dim r = 集計(p.Where(Function(x) ids.Contains(x.利用者ID)))
                                                                                    ' 人数 is the number of course users in the faculty.
                                                                                    r.人数 = ids.Length
                                                                                    Return New KeyValuePair(Of Object, ランキング行)(g.Key, r)
                                                                                End Function))
        lv学部ランキング.Items.Clear()
        For i = 0 To 学部別.Length - 1
            Dim r = 学部別(i).Value
            lv学部ランキング.Items.Add(行(i + 1, 学部別(i).Key, r.人数, r.クリア, r.A, r.B, r.ボーナス))
        Next
    End Sub

    Private Sub btnツール_ランキング_Click(sender As Object, e As EventArgs) Handles btnツール_ランキング.Click
        contextランキング.Show(btnツール_ランキング, New Point(0, -contextランキング.Height))
    End Sub

    Private Sub btnツール_学部ランキング_Click(sender As Object, e As EventArgs) Handles btnツール_学部ランキング.Click
        context学部ランキング.Show(btnツール_学部ランキング, New Point(0, -context学部ランキング.Height))
    End Sub

    Private Sub menuCSV出力_ランキング_Click(sender As Object, e As EventArgs) Handles menuCSV出力_ランキング.Click
        CSV出力(lvランキング, "ランキング")
    End Sub

    Private Sub menuCSV出力_学部ランキング_Click(sender As Object, e As EventArgs) Handles menuCSV出力_学部ランキング.Click
        CSV出力(lv学部ランキング, "学部ランキング")
    End Sub
#End Region

#Region "グラフ"
    Private Sub グラフバインド()
        ' Set up only once. The index of a name is used as its enum value, here and in 集計期間の開始.
        If cmb集計単位.Items.Count = 0 Then
            cmb集計単位.Items.AddRange([Enum].GetNames(GetType(集計単位)))
            cmb集計単位.SelectedIndex = 集計単位.日計
            cmb曜日.Items.AddRange([Enum].GetNames(GetType(集計曜日)))
            cmb曜日.SelectedIndex = 0
            rbポイントの合計.Checked = True
            集計期間指定開始日.Value = Today.AddMonths(-1)
            集計期間指定終了日.Value = Today
        End If
        lvグラフ科目選択.Items.Clear()
        For Each id In コース科目c
            ' Every bind checks all subjects and users again, then redraws.
            lvグラフ科目選択.Items.Add(行(id, 科目名(id))).Checked = True
        Next
        lvグラフ利用者選択.Items.Clear()
        For Each u In コース利用者c
            lvグラフ利用者選択.Items.Add(行(u.利用者ID, u.利用者ログインID, u.利用者名)).Checked = True
        Next
        グラフ描画()
    End Sub

    ''' <summary>The first day of the period (日計, 週計 from cmb曜日's day, 月計) that holds the date.</summary>
    Private Function 集計期間の開始(ByVal d As Date) As Date
        ' cmb曜日's index is compared with DayOfWeek (Sunday 0).
        Select Case CType(cmb集計単位.SelectedIndex, 集計単位)
            Case 集計単位.週計
                ' A Wednesday (3) with index 1 goes back (3-1+7) Mod 7 = 2 days. A Sunday (0) with
                ' index 1 goes back 6 days.
                Return d.Date.AddDays(-((CInt(d.DayOfWeek) - cmb曜日.SelectedIndex + 7) Mod 7))
            Case 集計単位.月計
                ' The time of day is dropped as well.
                Return New Date(d.Year, d.Month, 1)
            Case Else
                Return d.Date
        End Select
    End Function

    ''' <summary>The graph's periods and, per checked user, a value for each period.</summary>
    Private グラフ期間 As String() = {}
    ''' <summary>
    ''' グラフ値 keeps one array per user, aligned with グラフ期間; the CSV export reads both.
    ''' </summary>
    Private グラフ値 As New List(Of KeyValuePair(Of String, Double()))
    ''' <summary>Mono's Chart has no implementation (NotImplementedException): the values stay without a picture.</summary>
    Private m_グラフを表示できない As Boolean

    ''' <summary>
    ''' One series per checked user over the checked subjects' logs, per period: the A of the newest log
    ''' of each subject (習熟度Aの推移), the study minutes (学習時間), or the points the newest logs hold
    ''' (ポイントの合計: 3 per A, 1 per B, 3 a question per clear, and the bonus, as a study plan task counts them).
    ''' </summary>
    Private Sub グラフ描画()
        ' Only logs of checked subjects that have a start time are used.
        Dim 科目 = lvグラフ科目選択.CheckedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
        Dim logs = 学習科目ログc.Where(Function(x) 科目.Contains(x.科目ID) AndAlso x.学習開始時刻.HasValue).ToArray
        If ck集計期間を指定する.Checked Then
            ' Both ends are inclusive, compared as local dates.
            logs = logs.Where(Function(x) x.学習開始時刻.Value.ToLocalTime.Date >= 集計期間指定開始日.Value.Date AndAlso x.学習開始時刻.Value.ToLocalTime.Date <= 集計期間指定終了日.Value.Date).ToArray
        End If
        ' Only periods holding at least one log appear, in ascending order; periods without any
        ' log are skipped.
        Dim 期間 = logs.Select(Function(x) 集計期間の開始(x.学習開始時刻.Value.ToLocalTime)).Distinct.OrderBy(Function(x) x).ToArray
        グラフ期間 = 期間.Select(Function(d) d.ToString("yyyy/MM/dd")).ToArray
        グラフ値.Clear()
        ' The series is named by column 2, the user's name.
        For Each item As ListViewItem In lvグラフ利用者選択.CheckedItems
            Dim id = CInt(item.Text)
            ' Logs with no user ID count as user 0.
            Dim mine = logs.Where(Function(x) x.利用者ID.GetValueOrDefault = id).ToArray
            グラフ値.Add(New KeyValuePair(Of String, Double())(item.SubItems(2).Text, 期間.Select(Function(開始) グラフの値(mine, 開始)).ToArray))
        Next
        ' Once set, the flag is never cleared, so the menus keep refusing afterwards.
        Try
            Chart1.Series.Clear()
            ' The area and legend are created only once; the series are rebuilt each time.
            If Chart1.ChartAreas.Count = 0 Then Chart1.ChartAreas.Add(New ChartArea("グラフ"))
            If Chart1.Legends.Count = 0 Then Chart1.Legends.Add(New Legend With {.Name = "利用者"})
            For Each v In グラフ値
                ' Columns for study time, lines for the two cumulative modes.
                Dim s As New Series(v.Key) With {.ChartType = If(rb学習時間.Checked, SeriesChartType.Column, SeriesChartType.Line)}
                For i = 0 To グラフ期間.Length - 1
                    s.Points.AddXY(グラフ期間(i), v.Value(i))
                Next
                Chart1.Series.Add(s)
            Next
            Chart1.Invalidate()
        Catch ex As NotImplementedException
            m_グラフを表示できない = True
        End Try
    End Sub

    Private Function グラフの値(ByVal logs As psService.学習科目ログ(), ByVal 開始 As Date) As Double
        ' Study time counts only logs that start in this period, in minutes: 5400 seconds gives
        ' 90.
        If rb学習時間.Checked Then Return logs.Where(Function(x) 集計期間の開始(x.学習開始時刻.Value.ToLocalTime) = 開始).Sum(Function(x) x.学習時間_秒.GetValueOrDefault) / 60
        ' The other modes are cumulative. Each subject's newest log started in or before this
        ' period counts, so a subject studied only in the first period still counts in later ones.
        Dim 最新 = logs.Where(Function(x) 集計期間の開始(x.学習開始時刻.Value.ToLocalTime) <= 開始).GroupBy(Function(x) x.科目ID).
            Select(Function(g) g.OrderByDescending(Function(x) x.学習開始時刻).First)
        If rb習熟度Aの推移.Checked Then Return 最新.Sum(Function(x) x.習熟度A.GetValueOrDefault)
        ' A=2, B=3, 問題数=10, クリア=1 and bonus 5 give 6+3+30+5 = 44.
        Return 最新.Sum(Function(x) 3 * x.習熟度A.GetValueOrDefault + x.習熟度B.GetValueOrDefault + 3 * x.問題数.GetValueOrDefault * x.クリア.GetValueOrDefault + x.ボーナスポイント.GetValueOrDefault)
    End Function

    ''' <summary>
    ''' Redraws, since checking items alone doesn't.
    ''' </summary>
    Private Sub btnすべて選択_グラフ_Click(sender As Object, e As EventArgs) Handles btnすべて選択_グラフ.Click
        For Each item As ListViewItem In lvグラフ利用者選択.Items
            item.Checked = True
        Next
        グラフ描画()
    End Sub

    Private Sub btnすべて解除_グラフ_Click(sender As Object, e As EventArgs) Handles btnすべて解除_グラフ.Click
        For Each item As ListViewItem In lvグラフ利用者選択.Items
            item.Checked = False
        Next
        グラフ描画()
    End Sub

    ''' <summary>
    ''' Redrawn before the menu opens, so copy, save, print and CSV use the current choices.
    ''' </summary>
    Private Sub btnグラフツール_Click(sender As Object, e As EventArgs) Handles btnグラフツール.Click
        グラフ描画()
        contextグラフツール.Show(btnグラフツール, New Point(0, -contextグラフツール.Height))
    End Sub

    Private Function グラフ画像() As Image
        Dim ms As New IO.MemoryStream
        ' Saved as PNG into memory, then rewound so Image.FromStream reads from the start.
        Chart1.SaveImage(ms, ChartImageFormat.Png)
        ms.Position = 0
        ' GDI+ needs the stream to stay open for the image's lifetime, so it is not disposed here.
        Return Image.FromStream(ms)
    End Function

    Private Sub menuグラフをクリップボードにコピー_Click(sender As Object, e As EventArgs) Handles menuグラフをクリップボードにコピー.Click
        ' Guarded by the flag グラフ描画 sets when the chart can't be drawn; the same guard is on save
        ' and print.
        If m_グラフを表示できない Then MsgBox("この環境ではグラフを表示できません") : Exit Sub
        Clipboard.SetImage(グラフ画像())
    End Sub

    Private Sub menuグラフをファイルに保存_Click(sender As Object, e As EventArgs) Handles menuグラフをファイルに保存.Click
        If m_グラフを表示できない Then MsgBox("この環境ではグラフを表示できません") : Exit Sub
        Using dlg As New SaveFileDialog With {.Filter = "PNGファイル(*.png)|*.png", .FileName = "グラフ.png", .RestoreDirectory = True}
            If dlg.ShowDialog <> DialogResult.OK Then Exit Sub
            Chart1.SaveImage(dlg.FileName, ChartImageFormat.Png)
        End Using
    End Sub

    Private Sub menuグラフを印刷_Click(sender As Object, e As EventArgs) Handles menuグラフを印刷.Click
        If m_グラフを表示できない Then MsgBox("この環境ではグラフを表示できません") : Exit Sub
        ' True shows the print dialog first.
        Chart1.Printing.Print(True)
    End Sub

    ''' <summary>The graph's values as CSV: one row per period, one column per user.</summary>
    Private Sub menuグラフデータを保存_Click(sender As Object, e As EventArgs) Handles menuグラフデータを保存.Click
        ' An empty path means the choice was cancelled.
        Dim path = CommonCode.CSV出力先を取得("グラフデータ")
        If path = "" Then Exit Sub
        Dim sb As New System.Text.StringBuilder
        ' The header is 期間 followed by each user's name.
        sb.AppendLine(String.Join(",", {"期間"}.Concat(グラフ値.Select(Function(v) v.Key))))
        For i = 0 To グラフ期間.Length - 1
            ' The index is copied into n for use inside the lambda.
            Dim n = i
            ' Values are rounded to two decimals.
            sb.AppendLine(String.Join(",", {グラフ期間(i)}.Concat(グラフ値.Select(Function(v) CStr(Math.Round(v.Value(n), 2))))))
        Next
        ' Written in Shift_JIS.
        IO.File.WriteAllText(path, sb.ToString, System.Text.Encoding.GetEncoding("Shift_JIS"))
        MsgBox("CSVファイルに出力しました" & vbCrLf & path)
    End Sub
#End Region

End Class
