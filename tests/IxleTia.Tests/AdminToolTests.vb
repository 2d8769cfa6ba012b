Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.psService

''' <summary>
''' ps管理ツール, an administrator's tool, on data a school's users left on the premium
''' replacement (services.sh starts it). Each test makes its own school, course and users there, opens
''' the tool for the course and runs the form's own handlers; dialogs and messages are answered as
''' they open.
''' </summary>
<Collection("ProductFolder")>
Public Class AdminToolTests
    Implements IDisposable

    ''' <summary>
    ''' Every service call in these tests goes through sc with the service method and its arguments,
    ''' so the data checked is what the service stores, not what the form shows.
    ''' </summary>
    Private ReadOnly sc As New ServiceClientRun
    ''' <summary>
    ''' 学校, コース and 利用者c hold what the service returned when the constructor added them, so their
    ''' IDs are the stored ones.
    ''' </summary>
    Private ReadOnly 学校 As スクール
    Private ReadOnly コース As コース
    Private ReadOnly 利用者c As 利用者()
    ''' <summary>The texts of the messages shown, in order.</summary>
    Private ReadOnly 表示 As New List(Of String)
    ''' <summary>
    ''' One-shot answers keyed by the form's class name; 監視_Tick removes an entry before running it,
    ''' so a dialog that opens again is left unanswered.
    ''' </summary>
    Private ReadOnly 応答 As New Dictionary(Of String, Action(Of Form))
    ''' <summary>
    ''' A Windows Forms timer ticks only on its thread's message loop, so its handler runs while a
    ''' handler of the tool waits inside a modal dialog or message box. WithEvents keeps Handles
    ''' 監視.Tick attached to each new timer assigned here.
    ''' </summary>
    Private WithEvents 監視 As Timer

    ''' <summary>A school with one course, its administrator and two users; the first studied S01 once.</summary>
    Public Sub New()
        ' The new school ID is built from the highest one; if GetMaxSchoolID returns 41, id is
        ' "11" & "042" & "022" = "11042022".
        Dim id = "11" & Format(sc.RunFunc(Of Integer)(AddressOf psApp.Service.GetMaxSchoolID) + 1, "000") & "022"
        学校 = sc.RunFunc1(Of スクール, スクール)(AddressOf psApp.Service.AddSchool, New スクール With {.スクールID = id, .スクール名 = "管理校", .スクール科目 = "S01,S03"})
        コース = sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = id, .コース名 = "一組"})
        利用者c = sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn,
            {New 利用者 With {.スクールID = id, .利用者ログインID = "u1", .利用者名 = "一郎", .コースID = コース.コースID, .学部名 = "文"},
             New 利用者 With {.スクールID = id, .利用者ログインID = "u2", .利用者名 = "二郎", .コースID = コース.コースID, .学部名 = "理"}})
        ' This is u1's only learning log, 1800 seconds on S01, which the tool shows as 0:30:00.
        sc.RunFunc1(Of 学習科目ログ, 学習科目ログ)(AddressOf psApp.Service.Set学習科目ログ2Return, New 学習科目ログ With {
            .利用者ID = 利用者c(0).利用者ID, .科目ID = "S01", .学習開始時刻 = Date.UtcNow.AddMinutes(-30), .学習時間_秒 = 1800, .問題数 = 10, .習熟度A = 4, .習熟度B = 3, .クリア = 0})
        ' u1's point summary gets the log's 4, 3, 0, and the ranking shows the 4.
        sc.RunFunc5(Of 利用者, String, Integer, Integer, Integer, ポイントサマリー())(AddressOf psApp.Service.Setポイントサマリー2, 利用者c(0), "S01", 4, 3, 0)
        ' The form reads its session from psApp's shared fields. The ProductFolder collection
        ' keeps these tests from running in parallel with other tests of that collection, and
        ' Dispose clears the fields.
        psApp.スクール = 学校
        psApp.管理者 = New 管理者 With {.管理者名 = "先生", .管理者ログインID = "t1"}
        psApp.ログイン区分 = ログイン区分.管理者
        psApp.コースc = {コース}
    End Sub

    ''' <summary>Reads (Mono's MessageBoxForm keeps its text in msgbox_text) and answers every message box (OK / Yes); hands other dialogs to 応答 by class name.</summary>
    Private Sub 監視_Tick(sender As Object, e As EventArgs) Handles 監視.Tick
        ' ToArray takes a snapshot, since clicking a button or closing a form changes OpenForms
        ' during the loop.
        For Each f In Application.OpenForms.Cast(Of Form).ToArray
            If f.GetType.Name.Contains("MessageBox") Then
                表示.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(f)))
                ' This picks the first button whose text, without its & accelerator, starts with
                ' OK, はい or Yes. A Yes/No question is therefore always answered yes, and a box
                ' with no such button is just closed.
                Dim ok = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) {"OK", "はい", "Yes"}.Any(Function(t) b.Text.Replace("&", "").StartsWith(t)))
                If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
            ElseIf 応答.ContainsKey(f.GetType.Name) AndAlso f.Visible Then
                ' The entry is removed before the answer runs, because the answer may open another
                ' message loop in which a new tick would run the same answer again.
                Dim a = 応答(f.GetType.Name)
                応答.Remove(f.GetType.Name)
                ' The answer runs inside the dialog's modal loop, so closing the dialog or
                ' clicking OK there returns control to the handler that opened it.
                a(f)
            End If
        Next
    End Sub

    ''' <summary>The next tests start without this premium session.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        監視?.Stop()
        ' Only psApp's fields are reset; the school, course, users and logs stay in the service,
        ' and each test makes a new school of its own.
        psApp.ログイン区分 = ログイン区分.未ログイン
        psApp.スクール = Nothing
        psApp.管理者 = Nothing
        psApp.コースc = Nothing
        psApp.カスタム科目c = Nothing
    End Sub

    ''' <summary>The tool for the course; the watch on dialogs runs on the test's thread, whose message loop it needs.</summary>
    Private Function 開く() As ps管理ツール
        監視 = New Timer With {.Interval = 200}
        監視.Start()
        ' The tool is shown without ShowDialog, so the test keeps running and calls the form's
        ' handlers itself; each test disposes it through Using.
        Dim t As New ps管理ツール({コース.コースID}, Nothing, False)
        t.Show()
        Return t
    End Function

    Private Shared Function 項目(Of T)(f As Object, name As String) As T
        Const 種類 = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p = f.GetType.GetProperty(name, 種類)
        ' A property of that name is looked up first, then a field; a name that is neither throws,
        ' and the value must be of type T.
        Return DirectCast(If(p IsNot Nothing, p.GetValue(f), f.GetType.GetField(name, 種類).GetValue(f)), T)
    End Function

    ''' <summary>Shows a tab, as the administrator does before using it (its lists then have their handles).</summary>
    Private Shared Sub タブ(t As ps管理ツール, name As String)
        項目(Of TabControl)(t, "TabControl1").SelectedTab = 項目(Of TabPage)(t, name)
    End Sub

    Private Shared Sub 押す(f As Object, name As String)
        ' Handlers get a null sender and empty EventArgs. Only non-public instance methods are
        ' found, and an exception thrown inside arrives wrapped in TargetInvocationException.
        f.GetType.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function 列(lv As ListView, i As Integer) As String()
        ' Index 0 gives each item's own text, and higher indexes give its sub-items.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(i).Text).ToArray
    End Function

    <Fact>
    Public Sub 利用者と学習ログとランキングが見える()
        Using t = 開く()
            ' Column 1 of the user list is the login ID.
            Assert.Equal({"u1", "u2"}, 列(項目(Of ListView)(t, "lv利用者"), 1))
            ' Only u1 has a learning log, so u1 is in the latest-log list and u2 is in the list
            ' without one.
            Assert.Equal({"一郎"}, 列(項目(Of ListView)(t, "lv最新の学習ログ"), 2))
            Assert.Equal({"二郎"}, 列(項目(Of ListView)(t, "lv学習ログなし"), 2))
            Assert.Equal("0:30:00", 列(項目(Of ListView)(t, "lv学習ログ"), 5).Single)
            Dim ranking = 項目(Of ListView)(t, "lvランキング")
            Assert.Equal({"一郎", "二郎"}, 列(ranking, 2))
            Assert.Equal("4", ranking.Items(0).SubItems(5).Text)
            ' Both sides are sorted, so the test checks only which faculties appear, not their
            ' rank.
            Assert.Equal({"理", "文"}.OrderBy(Function(x) x), 列(項目(Of ListView)(t, "lv学部ランキング"), 1).OrderBy(Function(x) x))
        End Using
    End Sub

    <Fact>
    Public Sub 利用者の一覧をCSVに出力する()
        Dim csv = Path.Combine(Path.GetTempPath, "admin22-利用者.csv")
        ' Deleting first keeps a file from an earlier run from passing the test; File.Delete
        ' allows a missing file.
        File.Delete(csv)
        ' Mono's save dialog (CommonDialog+DialogForm): the file name box, then Save.
        応答("DialogForm") = Sub(f)
                                 全部(f).OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = csv
                                 全部(f).OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                             End Sub
        Using t = 開く()
            押す(t, "btnデータをCSV出力_Click")
        End Using
        ' Quotes are removed and each line is split at commas, so no field may itself contain a
        ' comma.
        Dim rows = File.ReadAllLines(csv, Text.Encoding.GetEncoding("Shift_JIS")).Select(Function(x) x.Replace(ChrW(34), "").Split(","c)).ToArray
        Assert.Equal({"利用者ID", "ログインID", "利用者名", "学部", "コース", "メール1", "メールサポート", "登録日"}, rows(0))
        ' Column 1 of the rows after the header holds the login IDs in list order.
        Assert.Equal({"u1", "u2"}, rows.Skip(1).Select(Function(x) x(1)))
    End Sub

    <Fact>
    Public Sub コースの設定を更新して読み戻す()
        Using t = 開く()
            タブ(t, "tpコース設定")
            項目(Of TextBox)(t, "txtコース名c").Text = "一組（改）"
            項目(Of CheckBox)(t, "ck指導する科目を指定する").Checked = True
            項目(Of CheckedListBox)(t, "cklコース科目").SetItemChecked(1, True)
            項目(Of CheckBox)(t, "ck目標正答確率を指定する").Checked = True
            項目(Of TrackBar)(t, "TrackBar目標正答確率指定値").Value = 72
            押す(t, "btn更新c_Click")
        End Using
        ' The course is read back from the service; Single fails if the school has more than one
        ' course.
        Dim c = sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single
        Assert.Equal("一組（改）", c.コース名)
        ' The ticked item 1 of cklコース科目 is stored as S03, and S03 is the course's only subject.
        Assert.Equal("S03", c.コース科目)
        Assert.True(c.目標正答確率指定有効)
        Assert.Equal(70.0, c.目標正答確率指定値) ' in steps of 5
        ' 表示 collects the message boxes answered during the handlers, so the confirmation appears
        ' in it.
        Assert.Contains("コースを更新しました", 表示)
    End Sub

    ''' <summary>A subject without questions is not published: a course's subjects are made from their questions.</summary>
    <Fact>
    Public Sub カスタム科目を作る_問題がなければ公開しない()
        応答("psカスタム科目") = Sub(f)
                                  項目(Of TextBox)(f, "txtカスタム科目_科目名").Text = "表計算の基礎"
                                  押す(f, "btnカスタム科目_OK_Click")
                              End Sub
        Using t = 開く()
            タブ(t, "tpカスタム科目")
            押す(t, "btnカスタム科目_新規_Click")
            ' The dialog's answer named the subject, and after OK it is listed in column 1.
            Assert.Equal({"表計算の基礎"}, 列(項目(Of ListView)(t, "lvカスタム科目"), 1))
            項目(Of CheckedListBox)(t, "ckl公開するコース").SetItemChecked(0, True)
            押す(t, "btnカスタム科目_更新_Click")
        End Using
        Dim k = sc.RunFunc1(Of String, カスタム科目())(AddressOf psApp.Service.GetCustomSubjectsBySchoolID, 学校.スクールID).Single
        ' 試験時間_分 is stored as 0, since the dialog set only the name.
        Assert.Equal({"表計算の基礎", "0"}, {k.科目名, CStr(k.試験時間_分)})
        ' The refusal is the only message; creating the subject showed none.
        Assert.Equal({"問題のないカスタム科目はコースに公開できません"}, 表示)
        ' The course's subject list stays Nothing, because the refused publish changed nothing.
        Assert.Null(sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single.コース科目)
    End Sub

    <Fact>
    Public Sub カスタム問題を並べ替えてコースに公開する()
        ' The subject is made through the service with two questions in display order 1, 2; its ID
        ' is kept to compare with the course's subjects.
        Dim id = sc.RunFunc1(Of カスタム科目, カスタム科目)(AddressOf psApp.Service.AddCustomSubject, New カスタム科目 With {.スクールID = 学校.スクールID, .科目名 = "復習", .試験時間_分 = 0,
            .カスタム問題c = {New カスタム問題 With {.科目ID = "S01", .問題ID = 1, .表示順 = 1}, New カスタム問題 With {.科目ID = "S01", .問題ID = 2, .表示順 = 2}}}).科目ID
        Using t = 開く()
            タブ(t, "tpカスタム科目")
            項目(Of ListView)(t, "lvカスタム科目").Items(0).Selected = True
            項目(Of ListView)(t, "lvカスタム問題").Items(0).Selected = True
            押す(t, "btnカスタム問題_下へ_Click")
            項目(Of CheckedListBox)(t, "ckl公開するコース").SetItemChecked(0, True)
            押す(t, "btnカスタム科目_更新_Click")
        End Using
        Dim k = sc.RunFunc1(Of String, カスタム科目())(AddressOf psApp.Service.GetCustomSubjectsBySchoolID, 学校.スクールID).Single
        ' Moving the first question down swaps the orders, so sorted by 表示順 the question IDs read
        ' 2, 1.
        Assert.Equal({2, 1}, k.カスタム問題c.OrderBy(Function(x) x.表示順).Select(Function(x) x.問題ID))
        ' Publishing a subject that has questions sets the course's subjects to just this
        ' subject's ID.
        Assert.Equal(id, sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single.コース科目)
    End Sub

    <Fact>
    Public Sub スケジュールを登録して削除する()
        応答("psスケジュール入力") = Sub(f)
                                   項目(Of TextBox)(f, "txtスケジュール").Text = "小テスト"
                                   押す(f, "btnOK_Click")
                               End Sub
        Using t = 開く()
            タブ(t, "tp学習計画")
            押す(t, "btnスケジュール追加と変更_Click")
            ' The dialog's OK stores the schedule at once, dated today, while the tool is still
            ' open.
            Dim s = sc.RunFunc1(Of Integer, スケジュール())(AddressOf psApp.Service.Getスケジュール, コース.コースID).Single
            Assert.Equal("小テスト", s.スケジュール内容)
            Assert.Equal(Today, s.スケジュール日.Value.Date)
            Dim lbl = 項目(Of Label)(t, "lblスケジュール")
            Assert.Contains("小テスト", lbl.Text)
            ' The label must be at least as wide as its text drawn in its font, so no text is cut
            ' off.
            Assert.True(lbl.Width >= TextRenderer.MeasureText(lbl.Text, lbl.Font).Width, lbl.Text & " は幅 " & lbl.Width & " に収まらない")
            押す(t, "btnスケジュール削除_Click")
        End Using
        ' Deleting removes the course's only schedule from the service.
        Assert.Empty(sc.RunFunc1(Of Integer, スケジュール())(AddressOf psApp.Service.Getスケジュール, コース.コースID))
    End Sub

    <Fact>
    Public Sub 利用者ごとの学習計画を提出済にする()
        ' A plan for u1 with one task, not yet submitted.
        Dim k = sc.RunFunc1(Of 学習計画, 学習計画)(AddressOf psApp.Service.Add学習計画, New 学習計画 With {.利用者ID = 利用者c(0).利用者ID, .作成日 = Today, .提出済 = False})
        sc.RunFunc1(Of 学習計画タスク(), 学習計画タスク())(AddressOf psApp.Service.AddRange学習計画タスク, {New 学習計画タスク With {.学習計画ID = k.学習計画ID, .科目ID = "S01", .期日 = Today}})
        Using t = 開く()
            タブ(t, "tp学習計画")
            Dim plans = 項目(Of ListView)(t, "lv学習計画")
            Assert.Equal(1, 項目(Of ListView)(t, "lv学習計画タスクALL").Items.Count)
            押す(t, "btn学習計画利用者次へ_Click")
            ' 次へ moves to u2, who has no plans, so the list empties; 前へ then returns to u1.
            Assert.Empty(plans.Items.Cast(Of ListViewItem))
            押す(t, "btn学習計画利用者前へ_Click")
            plans.Items(0).Selected = True
            押す(t, "btn学習計画提出済にする_Click")
        End Using
        ' Single fails if the course has more than one plan; the one plan must read back as
        ' submitted.
        Assert.True(sc.RunFunc1(Of Integer, 学習計画())(AddressOf psApp.Service.Get学習計画ByコースID, コース.コースID).Single.提出済)
    End Sub

    <Fact>
    Public Sub 変更したメールサポートの設定は閉じるときに更新できる()
        Using t = 開く()
            タブ(t, "tpメールサポートの設定")
            項目(Of CheckBox)(t, "ckメール署名を設定する").Checked = True
            項目(Of TextBox)(t, "txtメール署名").Text = "一組担任"
            押す(t, "btn終了_Click")
        End Using
        ' Closing through btn終了 with a changed setting stores it; any question asked at that point
        ' is answered yes by 監視_Tick.
        Dim c = sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single
        Assert.True(c.コースメール署名有効)
        Assert.Equal("一組担任", c.コースメール署名)
    End Sub

    <Fact>
    Public Sub 利用者の詳細を更新する()
        Using t = 開く()
            項目(Of ListView)(t, "lv利用者").Items(1).Selected = True
            ' Selecting item 1 fills the detail boxes with u2's data.
            Assert.Equal("u2", 項目(Of TextBox)(t, "txt利用者ログインIDu").Text)
            項目(Of TextBox)(t, "txt利用者名").Text = "二郎（改）"
            押す(t, "btn利用者更新_Click")
        End Using
        ' The new name is read back by u2's ID.
        Assert.Equal("二郎（改）", sc.RunFunc1(Of Integer, 利用者)(AddressOf psApp.Service.GetUserByUserID, 利用者c(1).利用者ID).利用者名)
    End Sub

    ''' <summary>Without a selection or a course name nothing is sent; the messages say why.</summary>
    <Fact>
    Public Sub 選択や入力がなければ送らない()
        Using t = 開く()
            押す(t, "btn利用者削除_Click")
            項目(Of TextBox)(t, "txtコース名c").Text = ""
            押す(t, "btn更新c_Click")
        End Using
        ' The two messages come in the order of the two clicks, and there are no others.
        Assert.Equal({"利用者を選択してください", "コース名を入力してください"}, 表示)
        ' Both users remain, and the course keeps its name.
        Assert.Equal(2, sc.RunFunc1(Of Integer, 利用者())(AddressOf psApp.Service.GetUsersByCourseID, コース.コースID).Length)
        Assert.Equal("一組", sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single.コース名)
    End Sub

    ''' <summary>Mono's save dialog (CommonDialog+DialogForm) given the file name and saved.</summary>
    Private Sub CSVの保存先(csv As String)
        ' Call this before the action that opens the save dialog; the answer waits in 応答 until a
        ' DialogForm shows.
        File.Delete(csv)
        応答("DialogForm") = Sub(f)
                                 全部(f).OfType(Of ComboBox).First(Function(c) c.Text.EndsWith(".csv")).Text = csv
                                 全部(f).OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                             End Sub
    End Sub

    Private Shared Function CSV(path As String) As String()()
        Return File.ReadAllLines(path, Text.Encoding.GetEncoding("Shift_JIS")).Select(Function(x) x.Replace(ChrW(34), "").Split(","c)).ToArray
    End Function

    ''' <summary>The learning-log page's ツール menu and the lists' menus write the lists; すべての利用者 adds the users without a log.</summary>
    <Fact>
    Public Sub 学習ログをCSVに出力する()
        ' Both are fixed files in the temp folder, and CSVの保存先 deletes each one before its export.
        Dim csv1 = Path.Combine(Path.GetTempPath, "admin33-学習ログ.csv"), csv2 = Path.Combine(Path.GetTempPath, "admin33-すべての利用者.csv")
        Using t = 開く()
            タブ(t, "tp学習ログ")
            押す(t, "btnツール_学習ログ_Click")
            ' The button only opens the menu; the test closes the menu and clicks its items
            ' itself.
            Assert.True(項目(Of ContextMenuStrip)(t, "contextツール_学習ログ").Visible)
            項目(Of ContextMenuStrip)(t, "contextツール_学習ログ").Close()
            CSVの保存先(csv1)
            項目(Of ToolStripMenuItem)(t, "menu学習ログ_CSV出力").PerformClick()
            CSVの保存先(csv2)
            項目(Of ToolStripMenuItem)(t, "menuCSV出力_最新の学習ログ_すべての利用者").PerformClick()
        End Using
        ' Both files are written by the time the tool is disposed, since each save dialog was
        ' answered during its click.
        Dim logs = CSV(csv1), all = CSV(csv2)
        ' From row 1 of the log list it checks the login ID, the name, the first three characters
        ' of column 3 and the study time.
        Assert.Equal({"u1", "一郎", "S01", "0:30:00"}, {logs(1)(1), logs(1)(2), logs(1)(3).Substring(0, 3), logs(1)(5)})
        ' The file holds a header and u1's one log.
        Assert.Equal(2, logs.Length)
        Assert.Equal({"利用者ID", "ログインID", "利用者名", "最終学習日", "科目", "学習時間", "習熟度A", "習熟度B"}, all(0))
        Assert.Equal({"u1", "4"}, {all(1)(1), all(1)(6)})
        ' u2, added by すべての利用者, has no last study date and no 習熟度A.
        Assert.Equal({"u2", "二郎", "", ""}, {all(2)(1), all(2)(2), all(2)(3), all(2)(6)})
    End Sub

    ''' <summary>既定値 sets a new course's settings, 開始する sends them with mail support on, テスト asks the service about today.</summary>
    <Fact>
    Public Sub メールサポートを既定値で開始してテストする()
        Using t = 開く()
            タブ(t, "tpメールサポートの設定")
            項目(Of TextBox)(t, "txt定期メール日付値").Text = "40"
            押す(t, "btnメールサポートを開始する_Click")
            押す(t, "btnメールサポート既定値_Click")
            押す(t, "btnメールサポートを開始する_Click")
            ' The first start is refused for the date 40, which is outside 1 to 31. 既定値 then
            ' replaces the settings, and the second start succeeds.
            Assert.Equal("メールサポート：有効", 項目(Of Label)(t, "lblメールサポートステータス").Text)
            押す(t, "btn定期メールサポートをテスト_Click")
        End Using
        Dim c = sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single
        ' The defaults stored are mail support on, weekday mail on and monthly-date mail off, with
        ' 7 unused days and weekday value 1.
        Assert.Equal({True, True, False}, {c.メールサポート有効.Value, c.定期メール曜日.Value, c.定期メール日付.Value})
        Assert.Equal({7, 1}, {c.未利用日数.Value, c.定期メール曜日値.Value})
        ' The date error is at index 1, not 0, because another message comes before it.
        Assert.Equal("定期メールの日付を1～31の数値（カンマ区切り）で指定してください", 表示(1))
        ' The test's message, the last one, names the course and today's UTC date.
        Assert.StartsWith("一組：" & Date.UtcNow.ToString("yyyy/MM/dd") & " は", 表示.Last)
    End Sub

    ''' <summary>プレビュー5 shows message 5 as a user with a mail address gets it.</summary>
    <Fact>
    Public Sub メールをプレビューする()
        sc.RunSub1(Of メールメッセージ)(AddressOf psApp.Service.AddMailMessage, New メールメッセージ With {.メールメッセージID = "5", .Subject = "習熟度A", .Body = "すべての問題がAです"}, "")
        利用者c(1).利用者メールアドレス1 = "u2@example.jp"
        ' u2 gets a mail address, so the preview is addressed to u2; u1 has none.
        sc.RunSub1(Of 利用者())(AddressOf psApp.Service.UpdateUsers, {利用者c(1)}, "")
        Dim 内容 = ""
        応答("テキストDisplay") = Sub(f)
                                  内容 = 項目(Of TextBox)(f, "txtテキスト").Text
                                  ' The text is read before the window is closed.
                                  f.Close()
                              End Sub
        Using t = 開く()
            押す(t, "btnプレビュー5_Click")
        End Using
        ' The preview text, split at CRLF, gives the address line, the subject line, a blank line
        ' and then the body.
        Assert.Equal({"宛先：u2@example.jp", "件名：習熟度A", "", "すべての問題がAです"}, 内容.Split({vbCrLf}, StringSplitOptions.None))
    End Sub

    ''' <summary>The course's automatic exam lock set in ps試験のロックと解除 is sent with the course.</summary>
    <Fact>
    Public Sub 試験のロックと解除で自動ロックを設定する()
        応答("ps試験のロックと解除") = Sub(f)
                                    項目(Of CheckBox)(f, "ck自動ロック").Checked = True
                                    押す(f, "btnOK_Click")
                                End Sub
        Using t = 開く()
            タブ(t, "tpコース設定")
            押す(t, "btn試験のロックと解除_Click")
            ' OK in the dialog also ticks the tool's own ck自動ロック.
            Assert.True(項目(Of CheckBox)(t, "ck自動ロック").Checked)
        End Using
        Dim c = sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, 学校.スクールID).Single
        ' The lock setting is stored with the course without a separate update click.
        Assert.True(c.psTestUnlocksObject.AutomaticLock)
    End Sub

    ''' <summary>The selected exam log's fields; without a selection a message says so.</summary>
    <Fact>
    Public Sub 試験の詳細を表示する()
        ' This is filled by the answer to the detail window, whose generic class name is CAT一覧`1.
        Dim 詳細 As ListView = Nothing
        応答("CAT一覧`1") = Sub(f)
                             詳細 = 全部(f).OfType(Of ListView).First
                             f.Close()
                         End Sub
        sc.RunFunc1(Of 試験ログ, 試験ログ)(AddressOf psApp.Service.Add試験ログ, New 試験ログ With {
            .利用者ID = 利用者c(1).利用者ID, .科目ID = "S03", .問題数 = 20, .正答数 = 15, .試験終了区分 = "試験時間内", .試験開始時間 = Date.UtcNow})
        Using t = 開く()
            タブ(t, "tp試験ログ")
            押す(t, "btn試験の詳細を表示_Click")
            項目(Of ListView)(t, "lv試験ログ").Items(0).Selected = True
            押す(t, "btn試験の詳細を表示_Click")
        End Using
        ' The first click, made with no exam log selected, gives the only message.
        Assert.Equal({"試験ログを選択してください"}, 表示)
        Dim 列名 = 詳細.Columns.Cast(Of ColumnHeader).Select(Function(x) x.Text).ToList
        ' The column is found by its header, so 正答数 = 15 is checked whatever the column order.
        Assert.Equal("15", 詳細.Items.Cast(Of ListViewItem).Single.SubItems(列名.IndexOf("正答数")).Text)
    End Sub

    ''' <summary>すべて選択 / すべて解除 of the courses a custom subject is published to, and the header's link of the courses.</summary>
    <Fact>
    Public Sub 公開するコースをすべて選択して解除する_コース名の一覧()
        Dim c2 = sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = 学校.スクールID, .コース名 = "二組"})
        ' Both courses are in the session, so the tool shows the link with several course names.
        psApp.コースc = {コース, c2}
        監視 = New Timer With {.Interval = 200}
        監視.Start()
        Using t As New ps管理ツール({コース.コースID, c2.コースID}, Nothing, False)
            t.Show()
            タブ(t, "tpカスタム科目")
            Dim ckl = 項目(Of CheckedListBox)(t, "ckl公開するコース")
            押す(t, "btn公開するコース_すべて選択_Click")
            ' すべて選択 ticks both courses, and すべて解除 then clears them.
            Assert.Equal(2, ckl.CheckedItems.Count)
            押す(t, "btn公開するコース_すべて解除_Click")
            Assert.Equal(0, ckl.CheckedItems.Count)
            Assert.True(項目(Of LinkLabel)(t, "llbl複数コース名").Visible)
            ' The link handler is invoked directly with null arguments, and it shows the names in
            ' a message box.
            t.GetType.GetMethod("llbl複数コース名_LinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(t, {Nothing, Nothing})
        End Using
        ' The message holds the names joined by CRLF, in course order.
        Assert.Equal({"一組" & vbCrLf & "二組"}, 表示)
    End Sub

    ''' <summary>
    ''' A subject's questions with their logs summed over the course's users, or one user's; a subject
    ''' without logs says so; the chosen question's text, and its explanation in the question screen's window.
    ''' </summary>
    <Fact>
    Public Sub 問題ログを全員と一人で合計し問題文と解説を見る()
        Dim u1 = 利用者c(0).利用者ID, u2 = 利用者c(1).利用者ID
        ' Three question logs: u1 and u2 on question 901, and u2 alone on 902.
        sc.RunSub1(Of 学習問題ログ())(AddressOf psApp.Service.Set学習問題ログ, {
            New 学習問題ログ With {.利用者ID = u1, .科目ID = "S01", .問題ID = 901, .正答数 = 1, .誤答数 = 2, .解説数 = 1, .問題時間_秒 = 60},
            New 学習問題ログ With {.利用者ID = u2, .科目ID = "S01", .問題ID = 901, .正答数 = 1, .誤答数 = 0, .解説数 = 0, .問題時間_秒 = 30},
            New 学習問題ログ With {.利用者ID = u2, .科目ID = "S01", .問題ID = 902, .正答数 = 0, .誤答数 = 1, .解説数 = 0, .問題時間_秒 = 10}})
        ' The subject's question data holds only 901, with 学習内容 太字.
        Dim k As New 科目("S01") With {.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {New DalrorioCloudService.問題 With {.科目ID = "S01", .問題ID = 901, .学習内容 = "太字", .問題文 = "A1を太字にしてください"}}}}
        ' An empty guide file for S01 question 901 is written in the guide folder, which is
        ' created if missing.
        Dim guide = Path.Combine(Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.Guide, "")).FullName, "S01.901.1.解答.mht")
        File.WriteAllText(guide, "")
        ' The subject is inserted at the head of Dalrorio.科目c, and Finally removes it and the
        ' guide file, so later tests see the list and folder as before.
        Dalrorio.科目c.Insert(0, k)
        Try
            Using t = 開く()
                タブ(t, "tp問題ログ")
                Dim 科目 = 項目(Of ListView)(t, "lv問題ログ科目選択"), logs = 項目(Of ListView)(t, "lv問題ログ")
                ' This selects the item whose text is id and deselects the rest.
                Dim 選ぶ = Sub(id As String) 科目.Items.Cast(Of ListViewItem).ToList.ForEach(Sub(x) x.Selected = x.Text = id)
                選ぶ("S01")
                ' Summed over all users, the columns are ID, 学習内容, 正答数, 誤答数, 解説数 and seconds. For
                ' 901 that is 1+1, 2+0, 1+0 and 60+30, giving 2|2|1|90; 902 has no 学習内容, so its
                ' second column is empty.
                Assert.Equal({"901|太字|2|2|1|90", "902||0|1|0|10"}, logs.Items.Cast(Of ListViewItem).Select(Function(x) String.Join("|", x.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
                Dim cmb = 項目(Of ComboBox)(t, "cmb問題ログ利用者選択")
                ' Choosing u1 in the combo and ticking the one-user option leaves only u1's own
                ' 901 row.
                cmb.SelectedItem = cmb.Items.Cast(Of 利用者).First(Function(x) x.利用者ID = u1)
                項目(Of RadioButton)(t, "rb問題ログ利用者選択").Checked = True
                Assert.Equal({"901|太字|1|2|1|60"}, logs.Items.Cast(Of ListViewItem).Select(Function(x) String.Join("|", x.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
                Assert.False(項目(Of Label)(t, "lbl問題ログありません").Visible)
                logs.Items(0).Selected = True
                Assert.Equal("A1を太字にしてください", 項目(Of TextBox)(t, "txt問題文").Text)
                押す(t, "btn解説_Click")
                ' This is the explanation window opened by btn解説; Single fails if none or several
                ' are open.
                Dim 解説 = Application.OpenForms.OfType(Of frm_デモ解説).Single
                ' Its one heading, 解答, matches the last part of the guide file's name.
                Assert.Equal({"解答"}, 項目(Of ListBox)(解説, "lst見出").Items.Cast(Of String))
                選ぶ("S03")
                ' S03 has no question logs, so the label shows.
                Assert.True(項目(Of Label)(t, "lbl問題ログありません").Visible)
            End Using
        Finally
            Dalrorio.科目c.Remove(k)
            File.Delete(guide)
        End Try
    End Sub

    ''' <summary>The staff tool's 管理ツール over several courses asks what to download; unticked, the tool has no exam or question logs.</summary>
    <Fact>
    Public Sub 複数コースでは選ばなかったログをダウンロードしない()
        ' A second course makes the school one with several courses, which makes the staff tool's
        ' 管理ツール ask what to download.
        sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = 学校.スクールID, .コース名 = "二組"})
        ' An exam log exists, so a count of 0 shows that it was not downloaded.
        sc.RunFunc1(Of 試験ログ, 試験ログ)(AddressOf psApp.Service.Add試験ログ, New 試験ログ With {.利用者ID = 利用者c(0).利用者ID, .科目ID = "S03", .問題数 = 20, .正答数 = 15, .試験開始時間 = Date.UtcNow})
        ' The values stay -1 and an empty text if the tool's answer never runs.
        Dim 試験ログ件数 = -1, メッセージ = ""
        応答("ps複数コースダウンロードアイテム追加") = Sub(f) 項目(Of Button)(f, "btnOK").PerformClick()
        応答("ps管理ツール") = Sub(f)
                               試験ログ件数 = 項目(Of 試験ログ())(f, "試験ログc").Length
                               メッセージ = 項目(Of Label)(f, "lbl問題ログメッセージ").Text
                               ' The tool opened by the staff tool is read through its answer and
                               ' then closed.
                               f.Close()
                           End Sub
        監視 = New Timer With {.Interval = 200}
        監視.Start()
        Using tool As New psスタッフツール
            tool.Show()
            項目(Of ListView)(tool, "lvスクール").Items.Cast(Of ListViewItem).First(Function(x) x.Text = 学校.スクールID).Selected = True
            押す(tool, "menu管理ツール_Click")
        End Using
        Assert.Equal({"0", "問題ログはダウンロードしていません"}, {CStr(試験ログ件数), メッセージ})
    End Sub

    ''' <summary>No label, button or frame on a tab shows its design name (Label7, GroupBox1, cmdPrev, すべて選択_利用者, 更新c).</summary>
    <Fact>
    Public Sub 設計時の名前を表示しない()
        Dim 名前 As New List(Of String)
        Using t = 開く()
            Dim tc = 項目(Of TabControl)(t, "TabControl1")
            For Each p As TabPage In tc.TabPages
                ' Selecting each tab in turn makes its controls visible. A control is listed when
                ' its text is a plain ASCII word that its name ends with (Label7 named Label7),
                ' contains an underscore, or ends in a non-ASCII character followed by a lowercase
                ' ASCII letter (更新c).
                tc.SelectedTab = p
                名前.AddRange(全部(t).Where(Function(c) c.Visible AndAlso (TypeOf c Is Label OrElse TypeOf c Is Button OrElse TypeOf c Is GroupBox) AndAlso
                    (c.Name.EndsWith(c.Text) AndAlso Text.RegularExpressions.Regex.IsMatch(c.Text, "^[A-Za-z][A-Za-z0-9]*$") OrElse Text.RegularExpressions.Regex.IsMatch(c.Text, "_|[^\x00-\x7F][a-z]$"))).Select(Function(c) c.Name & "=" & c.Text))
            Next
        End Using
        ' Distinct drops the controls outside the tabs, which are found once for each tab.
        Assert.Empty(名前.Distinct)
    End Sub

    Private Shared Function 全部(c As Control) As IEnumerable(Of Control)
        ' Every descendant is returned depth first, each control before its own children.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(全部(x)))
    End Function

End Class
