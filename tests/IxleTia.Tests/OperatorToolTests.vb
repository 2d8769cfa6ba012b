Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.psService

''' <summary>
''' ps運用ツール, logged in as a new school's main operator, through its own handlers against
''' the premium replacement (services.sh); each result is read back from the service.
''' </summary>
<Collection("ProductFolder")>
Public Class OperatorToolTests

    ''' <summary>
    ''' One shared client for all the tests; every service call below goes through its RunFunc
    ''' methods with a service method's delegate.
    ''' </summary>
    Private Shared ReadOnly sc As New ServiceClientRun
    Shared Sub New()
        ' Raises the connection limit per endpoint from its client default of two, so more
        ' requests to the service can be open at once.
        System.Net.ServicePointManager.DefaultConnectionLimit = 50
    End Sub

    ''' <summary>A new school (subjects S01 and the exam X01) with the courses A組 and B組, as its main operator.</summary>
    Private Shared Function School(Optional ByVal 設定 As Action(Of スクール) = Nothing) As スクール
        ' X01 is marked as an exam, which gives the exam-locking tests something to select.
        File.WriteAllText(Path.Combine(Dalrorio.GetPath(DalrorioPath.ProductFolder), "SetupSettings.ini"), "<DataSetSetupSettings>" &
            "<科目マスター><科目ID>S01</科目ID><科目名>Windows</科目名></科目マスター>" &
            "<科目マスター><科目ID>X01</科目ID><科目名>Exam</科目名><試験>true</試験></科目マスター></DataSetSetupSettings>")
        Dalrorio.科目マスターc.バインド()
        ' The ID is 11, then the service's highest school ID plus one in at least three digits,
        ' then 001: a maximum of 41 gives 11042001; Format pads but never truncates, so above 998
        ' the middle part grows longer.
        Dim s As New スクール With {.スクールID = "11" & Format(sc.RunFunc(Of Integer)(AddressOf psApp.Service.GetMaxSchoolID) + 1, "000") & "001",
            .スクール名 = "運用テスト校", .メイン運用者名 = "運用", .メイン運用者パスワード = "pw", .スクール科目 = "S01,X01",
            .利用期限継続有効 = True, .利用者管理者登録履歴有効 = True, .利用者本人がパスワードを設定する = False}
        設定?.Invoke(s)
        sc.RunFunc1(Of スクール, スクール)(AddressOf psApp.Service.AddSchool, s)
        For Each n In {"A組", "B組"}
            sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = s.スクールID, .コース名 = n})
        Next
        ' The tool is opened only after this point, on the school and login kind set here.
        psApp.スクール = s
        psApp.ログイン区分 = ログイン区分.メイン運用者
        Return s
    End Function

    Private Shared Function Tool() As ps運用ツール
        Dim f As New ps運用ツール
        ' Shown modeless, so the test drives it directly through Run and Field.
        f.Show()
        Return f
    End Function

    ''' <summary>A control of a form (its WithEvents property).</summary>
    Private Shared Function Field(Of T)(f As Form, name As String) As T
        ' Controls declared WithEvents are reached as non-public instance properties, not as
        ' fields.
        Return DirectCast(f.GetType.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), T)
    End Function

    Private Shared Function Run(f As ps運用ツール, name As String, ParamArray args() As Object) As Object
        ' With no arguments, a sender of Nothing and EventArgs.Empty are passed, which fits a
        ' click handler's signature.
        Return GetType(ps運用ツール).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, If(args.Length = 0, {Nothing, EventArgs.Empty}, args))
    End Function

    Private Shared Function Upload(f As ps運用ツール, ParamArray rows()() As String) As Boolean
        ' Passes the rows as one list together with False; the result tells whether the upload was
        ' accepted.
        Return Run(f, "利用者アップロード", rows.ToList, False)
    End Function

    ''' <summary>Selects the rows (by ID or by the second column); the list's tab is shown first, as a user sees it.</summary>
    Private Shared Sub SelectItems(lv As ListView, ParamArray texts() As String)
        ' A list on an unselected tab is selected only after its TabPage is shown, so the parents
        ' are walked up to the TabPage.
        Dim tab = lv.Parent
        While tab IsNot Nothing AndAlso Not TypeOf tab Is TabPage
            tab = tab.Parent
        End While
        If tab IsNot Nothing Then DirectCast(tab.Parent, TabControl).SelectedTab = tab
        For Each item As ListViewItem In lv.Items
            ' Every item is set, so rows not named are deselected; matching is on the first column
            ' or the second.
            item.Selected = texts.Contains(item.Text) OrElse texts.Contains(item.SubItems(1).Text)
        Next
    End Sub

    Private Shared Function Users(s As スクール) As 利用者()
        ' Ordered by login ID, so tests can index users by position.
        Return sc.RunFunc1(Of String, 利用者())(AddressOf psApp.Service.GetUsersBySchoolID, s.スクールID).OrderBy(Function(x) x.利用者ログインID).ToArray
    End Function

    Private Shared Function Course(s As スクール, name As String) As コース
        ' Gives Nothing when the school has no such course, which the deletion tests rely on.
        Return sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, s.スクールID).FirstOrDefault(Function(x) x.コース名 = name)
    End Function

    ''' <summary>
    ''' Runs 処理 answering what it opens: a message box gets OK (its text is kept), ps選択 its item
    ''' 選択 and OK, an input box the text 入力.
    ''' </summary>
    Private Shared Function Dialogs(処理 As Action, Optional 選択 As String = Nothing, Optional 入力 As String = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        ' Like Boxes, this timer gets ticks only while 処理 sits in a modal loop.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.Cast(Of Form).ToList
                                   If TypeOf d Is ps選択 Then
                                       SelectItems(Field(Of ListView)(d, "lv選択"), 選択)
                                       Field(Of Button)(d, "btnOK").PerformClick()
                                   ElseIf d.GetType.Name.Contains("MessageBox") Then ' Mono's MessageBoxForm
                                       shown.Add(d.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d))
                                       Dim buttons As Button() = d.GetType.GetField("buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d)
                                       ' The buttons array may hold empty slots, so Nothing is
                                       ' skipped; confirmations are answered OK.
                                       buttons.First(Function(b) b IsNot Nothing AndAlso b.Text = "OK").PerformClick()
                                   ElseIf d.GetType Is GetType(Form) AndAlso d.Controls.OfType(Of TextBox).Any Then ' Mono's InputBox
                                       d.Controls.OfType(Of TextBox).First.Text = 入力
                                       d.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            処理()
        Finally
            t.Stop()
        End Try
        Return shown
    End Function

    <Fact>
    Public Sub 利用者をCSVの行で登録しサービスから読み戻す()
        Dim s = School()
        Using f = Tool()
            Dim a = Course(s, "A組")
            ' Three rows: u1 in full, u2 with a name only, and u1 again; the upload as a whole
            ' still succeeds.
            Assert.True(Upload(f, {"u1", "一郎", CStr(a.コースID), "文学部"}, {"u2", "二郎"}, {"u1", "重複"}))
            Dim u = Users(s)
            ' The repeated u1 row is skipped.
            Assert.Equal({"u1", "u2"}, u.Select(Function(x) x.利用者ログインID))
            ' The first u1 row wins: its name is 一郎, not 重複.
            Assert.Equal({"一郎", "二郎"}, u.Select(Function(x) x.利用者名))
            Assert.Equal(a.コースID, u(0).コースID)
            Assert.Equal("文学部", u(0).学部名)
            ' u2's row gave no password, and the school does not let users set their own, so one
            ' of eight characters was generated.
            Assert.Equal(8, u(1).利用者パスワード.Length)
            Assert.Equal(2, Field(Of ListView)(f, "lv利用者u").Items.Count)
            ' A window from yesterday to two days ahead holds today's registrations.
            Dim ログ = sc.RunFunc3(Of String, Date, Date, 利用者管理者登録ログ())(AddressOf psApp.Service.Get利用者管理者登録ログ, s.スクールID, Today.AddDays(-1), Today.AddDays(2))
            Assert.Equal({"u1", "u2"}, ログ.Select(Function(x) x.利用者管理者ログインID).OrderBy(Function(x) x))
            ' a course the school does not have stops the whole upload
            Assert.Contains("コースIDが不適切です：999", Dialogs(Sub() Assert.False(Upload(f, {"u3", "三郎", "999"}))))
            ' The refused upload added no one.
            Assert.Equal(2, Users(s).Length)
        End Using
    End Sub

    ''' <summary>A login ID that comes twice in the administrators' CSV is registered once, from its first row.</summary>
    <Fact>
    Public Sub 管理者をCSVの行で登録し重複した行は飛ばす()
        School()
        Using f = Tool()
            Dim ok As Boolean
            ' Each administrator row is login ID, name and 区分; the second row repeats t1.
            Dialogs(Sub() ok = Run(f, "管理者アップロード", New List(Of String()) From {New String() {"t1", "先生", "0"}, New String() {"t1", "重複", "1"}}, False))
            Assert.True(ok)
            Assert.Equal(1, Field(Of ListView)(f, "lv管理者a").Items.Count)
        End Using
    End Sub

    ''' <summary>With 利用期限有効 each registration uses the school's PS利用権 (issued in the staff tool); the use is kept on the service.</summary>
    <Fact>
    Public Sub 利用期限有効のスクールはPS利用権を使って登録する()
        Dim s = School(Sub(x) x.利用期限有効 = True)
        ' One right of six months, valid for thirty days.
        Dim 利用権 = sc.RunFunc1(Of PS利用権, PS利用権)(AddressOf psApp.Service.AddPS利用権, New PS利用権 With {
            .スクールID = s.スクールID, .利用権数 = 1, .利用月数 = 6, .発行日 = Date.UtcNow, .有効期限 = Today.AddDays(30)})
        Using f = Tool()
            ' Two rows need two rights while one exists, so the whole upload is refused.
            Assert.Contains("PS利用権が足りません（必要数：2）", Dialogs(Sub() Assert.False(Upload(f, {"u1", "一郎"}, {"u2", "二郎"}))))
            Dialogs(Sub() Assert.True(Upload(f, {"u1", "一郎"})))
        End Using
        ' The user takes the grant's six months.
        Assert.Equal(6, Users(s).Single.利用月数.Value)
        Dim 利用済 = sc.RunFunc1(Of Integer(), PS利用済())(AddressOf psApp.Service.GetPS利用済, {利用権.PS利用権ID})
        ' A single use is recorded, of the user kind.
        Assert.Equal({"利用者"}, 利用済.Select(Function(x) x.利用者管理者区分))
        Using f = Tool() ' the grant is used up for the next opening too
            Assert.Contains("PS利用権が足りません（必要数：1）", Dialogs(Sub() Assert.False(Upload(f, {"u2", "二郎"}))))
        End Using
    End Sub

    <Fact>
    Public Sub 今年度の利用者登録可能数を超える登録は断られる()
        School(Sub(x) x.年度開始日 = New Date(2000, 4, 1))
        Using f = Tool()
            ' A month before April counts in the previous year, since the school's year starts in
            ' April.
            Dim 年 = If(Today.Month >= 4, Today.Year, Today.Year - 1)
            ' Injects the shared year list with a maximum of 3 and 2 already registered, leaving
            ' 1.
            GetType(ps運用ツール).GetField("_年度c", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, {New 年度 With {.年 = 年, .利用者登録最大数 = 3, .利用者登録数 = 2}})
            Dim shown = Dialogs(Sub() Assert.False(Upload(f, {"u1", "一郎"}, {"u2", "二郎"})))
            ' Two rows against one free place are refused, and no user is added.
            Assert.Contains("利用者登録可能数を超えています（登録：2、可能数：1）", shown)
            Assert.Empty(Users(psApp.スクール))
            Assert.True(Upload(f, {"u1", "一郎"}))
            ' The one-row upload fits and uses the last place, so the label falls to 0.
            Assert.Equal("利用者登録可能数：0", Field(Of Label)(f, "lbl利用者登録可能数").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 利用者を変更し使われているログインIDには変えない()
        Dim s = School()
        Using f = Tool()
            Upload(f, {"u1", "一郎"}, {"u2", "二郎"})
            SelectItems(Field(Of ListView)(f, "lv利用者u"), "u1")
            Field(Of TextBox)(f, "txt利用者名u").Text = "一郎改"
            Field(Of ComboBox)(f, "cmb利用者コース").SelectedValue = CType(Course(s, "B組").コースID, Integer?)
            Run(f, "btn更新u_Click")
            Assert.Equal("一郎改", Users(s)(0).利用者名)
            Assert.Equal(Course(s, "B組").コースID, Users(s)(0).コースID)

            ' u2 is already taken by another user.
            Field(Of TextBox)(f, "txt利用者ログインIDu").Text = "u2"
            ' A single message is shown, and both login IDs remain as they were.
            Assert.Single(Dialogs(Sub() Run(f, "btn更新u_Click")))
            Assert.Equal({"u1", "u2"}, Users(s).Select(Function(x) x.利用者ログインID))
        End Using
    End Sub

    <Fact>
    Public Sub 利用者をコースに登録し取り消す()
        Dim s = School()
        Using f = Tool()
            Upload(f, {"u1", "一郎"})
            SelectItems(Field(Of ListView)(f, "lv利用者u"), "u1")
            ' The menu opens ps選択, answered with B組.
            Dialogs(Sub() Run(f, "menuコースを登録u_Click"), 選択:="B組")
            Assert.Equal(Course(s, "B組").コースID, Users(s)(0).コースID)
            SelectItems(Field(Of ListView)(f, "lvコースc"), "B組")
            ' With B組 selected in the course list, its user list shows u1.
            Assert.Equal({"u1"}, Field(Of ListView)(f, "lv利用者c").Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(1).Text))

            SelectItems(Field(Of ListView)(f, "lv利用者u"), "u1")
            Dialogs(Sub() Run(f, "menuコースを取消u_Click"))
            ' Cancelling leaves the user with no course.
            Assert.Null(Users(s)(0).コースID)
        End Using
    End Sub

    <Fact>
    Public Sub 絞り込みとページ送り()
        School()
        Using f = Tool()
            ' 120 users, p001 to p120.
            Upload(f, Enumerable.Range(1, 120).Select(Function(i) {"p" & Format(i, "000"), "名" & i}).ToArray)
            Dim lv = Field(Of ListView)(f, "lv利用者u")
            Assert.Equal(2, Field(Of ComboBox)(f, "cmbFilter").Items.Count)
            ' The filter combo offers two pages, and the first page holds 100 items.
            Assert.Equal(100, lv.Items.Count)
            Run(f, "btnFilterNext_Click")
            Assert.Equal("p101", lv.Items(0).SubItems(1).Text)
            ' The next page starts at p101 and holds the remaining 20.
            Assert.Equal(20, lv.Items.Count)
            Field(Of TextBox)(f, "txtFilterログインID").Text = "p11"
            Run(f, "btnFilter_Click")
            ' The filter p11 matches only p110 to p119, so there are ten rows on a single page.
            Assert.Equal(10, lv.Items.Count)
            Assert.Equal("1 - 10 / 10", Field(Of ComboBox)(f, "cmbFilter").Text)
        End Using
    End Sub

    <Fact>
    Public Sub 試験をロックし解除する()
        Dim s = School()
        Using f = Tool()
            SelectItems(Field(Of ListView)(f, "lvコースc"), "A組")
            Dim lv試験 = Field(Of ListView)(f, "lv試験")
            ' With no exam selected, the button only shows a message.
            Assert.Contains("試験を選択してください。", Dialogs(Sub() Run(f, "btn試験のロックと解除_Click")))
            SelectItems(lv試験, "X01")
            ' Each click toggles the lock; the first unlocks, and the service's record and the
            ' list's status column both change.
            Run(f, "btn試験のロックと解除_Click")
            Assert.True(Course(s, "A組").psTestUnlocksObject.IsUnlocked("X01", Date.UtcNow))
            Assert.Equal("解除中", lv試験.Items(0).SubItems(2).Text)
            Run(f, "btn試験のロックと解除_Click")
            Assert.False(Course(s, "A組").psTestUnlocksObject.IsUnlocked("X01", Date.UtcNow))
        End Using
    End Sub

    ''' <summary>The Office unlocks ticked for a CAT exam in ps試験のロックと解除 stay when its lock is toggled (the list is bound again).</summary>
    <Fact>
    Public Sub 試験のロックと解除でOfficeごとの解除は試験の解除後も残る()
        Dim s = School()
        ' Marking X01 as CAT makes the dialog offer Office unlocks.
        Dalrorio.科目マスターc.FindBy科目ID("X01").CAT = True
        Using f = Tool()
            SelectItems(Field(Of ListView)(f, "lvコースc"), "A組")
            Answering(Sub() Run(f, "menu試験のロックと解除_Click"),
                      Sub(d) d.BeginInvoke(Sub()
                                               Field(Of CheckBox)(d, "ckOfficeごとにロックを解除する").Checked = True
                                               Field(Of CheckBox)(d, "ckWordロック解除").Checked = True
                                               ' The lock is toggled after the Office boxes are
                                               ' ticked, which rebinds the list; the asserts below
                                               ' check that the ticks survive it.
                                               Handler(d, "btn試験のロックと解除_Click")
                                               Handler(d, "btnOK_Click")
                                           End Sub))
        End Using
        Dim u = Course(s, "A組").psOfficeUnlocksObject.FindBySubjectID("X01")
        Assert.Equal({True, True}, {u.OfficeUnlockEnabled, u.WordUnlock})
        Assert.True(Course(s, "A組").psTestUnlocksObject.IsUnlocked("X01", Date.UtcNow))
    End Sub

    <Fact>
    Public Sub 利用者を削除する()
        Dim s = School()
        Using f = Tool()
            Upload(f, {"u1", "一郎"}, {"u2", "二郎"}, {"u3", "三郎"})
            SelectItems(Field(Of ListView)(f, "lv利用者u"), "u2")
            ' Only the selected u2 is deleted; the menu below deletes all the rest.
            Dialogs(Sub() Run(f, "btn削除u_Click"))
            Assert.Equal({"u1", "u3"}, Users(s).Select(Function(x) x.利用者ログインID))
            Dialogs(Sub() Run(f, "menuすべて削除u_Click"))
            Assert.Empty(Users(s))
        End Using
    End Sub

    <Fact>
    Public Sub 利用期限継続は登録日を一年進め継続のログを残す()
        Dim s = School()
        Using f = Tool()
            Upload(f, {"u1", "一郎"})
            Dim 登録日 = Users(s)(0).登録日.Value
            SelectItems(Field(Of ListView)(f, "lv利用者u"), "u1")
            ' s is the same object as psApp.スクール, so changing the flag here changes what the tool
            ' checks, without a service call.
            s.利用期限継続有効 = False
            Assert.Contains("このスクールでは利用期限継続を利用できません。", Dialogs(Sub() Run(f, "menu利用期限継続u_Click")))
            s.利用期限継続有効 = True
            Dialogs(Sub() Run(f, "menu利用期限継続u_Click"))
            ' The registration date moves on by 365 days, not by a calendar year.
            Assert.Equal(登録日.AddDays(365), Users(s)(0).登録日.Value)
            Dim ログ = sc.RunFunc3(Of String, Date, Date, 利用者管理者登録ログ())(AddressOf psApp.Service.Get利用者管理者登録ログ, s.スクールID, Today.AddDays(-1), Today.AddDays(2))
            ' Exactly one log entry is marked as a renewal, and it carries the new date.
            Assert.Equal(登録日.AddDays(365), ログ.Single(Function(x) x.継続.GetValueOrDefault).継続後登録日.Value)
        End Using
    End Sub

    <Fact>
    Public Sub コースを登録し設定を更新して削除する()
        Dim s = School()
        Using f = Tool()
            ' The input box is answered with C組; the new course takes the school's subjects.
            Dialogs(Sub() Run(f, "btn新規c_Click"), 入力:="C組")
            Dim c = Course(s, "C組")
            Assert.Equal("S01,X01", c.コース科目)
            ' A user in C組 lets the deletion below show that the course is removed from users too.
            Upload(f, {"u1", "一郎", CStr(c.コースID)})
            SelectItems(Field(Of ListView)(f, "lvコースc"), "C組")
            Field(Of CheckBox)(f, "ck過去の試験結果を表示する").Checked = True
            Run(f, "btn更新c_Click")
            Assert.True(Course(s, "C組").過去の試験結果を表示する)

            Dialogs(Sub() Run(f, "btn削除c_Click"))
            Assert.Null(Course(s, "C組"))
            ' The deleted course's user is left with no course, and the list is back to A組 and B組.
            Assert.Null(Users(s)(0).コースID)
            Assert.Equal(2, Field(Of ListView)(f, "lvコースc").Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub スクール情報を更新しメイン運用者のパスワードをリセットする()
        Dim s = School()
        Using f = Tool()
            Field(Of TextBox)(f, "txtスクール名").Text = "改名校"
            Run(f, "btn更新s_Click")
            Assert.Equal("改名校", sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, s.スクールID).スクール名)
            Dialogs(Sub() Run(f, "btnメイン運用者パスワードリセット_Click"))
            ' The reset leaves an empty password.
            Assert.Equal("", sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, s.スクールID).メイン運用者パスワード)
        End Using
    End Sub

    <Fact>
    Public Sub 管理者を削除するとコースの担当も消える()
        Dim s = School()
        ' The administrator and the course assignment are made on the service before the tool
        ' opens, so the tool lists them.
        Dim admin = sc.RunFunc1(Of 管理者, 管理者)(AddressOf psApp.Service.AddAdministratorReturn, New 管理者 With {.スクールID = s.スクールID, .登録日 = Date.UtcNow, .管理者ログインID = "t1", .管理者名 = "先生", .管理者区分 = 0})
        sc.RunFunc1(Of コース管理者, コース管理者)(AddressOf psApp.Service.AddCourseAdministratorReturn, New コース管理者 With {.管理者ID = admin.管理者ID, .コースID = Course(s, "A組").コースID})
        Using f = Tool()
            ' The administrators' list is matched by the ID in its first column.
            SelectItems(Field(Of ListView)(f, "lv管理者a"), CStr(admin.管理者ID))
            Dialogs(Sub() Run(f, "btn削除a_Click"))
            Assert.Null(sc.RunFunc1(Of Integer, 管理者)(AddressOf psApp.Service.GetAdministratorByAdminID, admin.管理者ID))
            Assert.Empty(sc.RunFunc1(Of String, コース管理者())(AddressOf psApp.Service.GetCourseAdministratorsBySchoolID, s.スクールID))
        End Using
    End Sub

    ''' <summary>Course names from a CSV (one already there is skipped, a row of two columns stops the upload); the list goes to CSV.</summary>
    <Fact>
    Public Sub コース情報をCSVでアップロードしダウンロードする()
        Dim s = School()
        ' A fresh temporary folder per run keeps files from other runs out.
        Dim dir = Path.Combine(Path.GetTempPath, "ops-course-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dim csv = Path.Combine(dir, "courses.csv"), bad = Path.Combine(dir, "bad.csv"), saved = Path.Combine(dir, "CourseInfo.csv")
        ' C組 and D組 are new, A組 already exists, and C組 repeats.
        File.WriteAllLines(csv, {"C組", "D組", "A組", "C組"})
        ' The second row has two columns.
        File.WriteAllLines(bad, {"E組", "F組,1"})
        Using f = Tool()
            Dim shown = Answering(Sub() Run(f, "menuコース情報をアップロード_Click"), FileName(bad))
            Assert.Contains(shown, Function(m) m.EndsWith("各行をコース名の1列にしてください。"))
            ' Although the first row was fine, nothing from the bad file is added.
            Assert.Null(Course(s, "E組"))
            Answering(Sub() Run(f, "menuコース情報をアップロード_Click"), FileName(csv))
            ' The existing A組 and the repeated C組 are not added twice.
            Assert.Equal({"A組", "B組", "C組", "D組"}, sc.RunFunc1(Of String, コース())(AddressOf psApp.Service.GetCoursesBySchoolID, s.スクールID).Select(Function(x) x.コース名).OrderBy(Function(x) x))
            Assert.Equal(4, Field(Of ListView)(f, "lvコースc").Items.Count)
            Answering(Sub() Run(f, "menuコース情報をダウンロード_Click"), FileName(saved))
            Dim lines = File.ReadAllLines(saved, Text.Encoding.GetEncoding("Shift_JIS"))
            ' The saved file has one line more than the four courses, read back as Shift_JIS.
            Assert.Equal(5, lines.Length)
            Assert.EndsWith(",D組", lines.Last)
        End Using
    End Sub

    ''' <summary>The staff's old renewal needs no PS利用権 where the new one asks for it: the registration date goes a year on, 利用月数 stays.</summary>
    <Fact>
    Public Sub 旧利用期限継続は利用権なしで登録日を一年進める_利用者()
        Dim s = School(Sub(x) x.利用期限有効 = True)
        Dim 登録日 = New Date(2025, 5, 1, 0, 0, 0, DateTimeKind.Utc)
        ' u1 has six months set and u2 has none.
        sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn, {
            New 利用者 With {.スクールID = s.スクールID, .利用者ログインID = "u1", .利用者名 = "一郎", .登録日 = 登録日, .利用月数 = 6},
            New 利用者 With {.スクールID = s.スクールID, .利用者ログインID = "u2", .利用者名 = "二郎", .登録日 = 登録日}})
        Using f = Tool()
            SelectItems(Field(Of ListView)(f, "lv利用者u"), "u1", "u2")
            ' The new renewal needs one right for each of the two users, and none is issued, so it
            ' is refused.
            Assert.Contains("PS利用権が足りません（必要数：2）", Dialogs(Sub() Run(f, "menu利用期限継続u_staff_Click")))
            Assert.Equal(登録日, Users(s)(0).登録日.Value)
            Dialogs(Sub() Run(f, "menu利用期限継続u_staff_old_Click"))
        End Using
        Assert.Equal({登録日.AddDays(365), 登録日.AddDays(365)}, Users(s).Select(Function(x) x.登録日.Value))
        ' The old renewal leaves 利用月数 as it was on each user.
        Assert.Equal(New Integer?() {6, Nothing}, Users(s).Select(Function(x) x.利用月数))
    End Sub

    <Fact>
    Public Sub 旧利用期限継続は利用権なしで登録日を一年進める_管理者()
        Dim s = School(Sub(x) x.利用期限有効 = True)
        Dim 登録日 = New Date(2025, 5, 1, 0, 0, 0, DateTimeKind.Utc)
        Dim admin = sc.RunFunc1(Of 管理者, 管理者)(AddressOf psApp.Service.AddAdministratorReturn, New 管理者 With {.スクールID = s.スクールID, .登録日 = 登録日, .管理者ログインID = "t1", .管理者名 = "先生", .管理者区分 = 0, .利用月数 = 6})
        Using f = Tool()
            Assert.Single(Dialogs(Sub() Run(f, "menu利用期限継続a_staff_old_Click"))) ' none selected
            SelectItems(Field(Of ListView)(f, "lv管理者a"), CStr(admin.管理者ID))
            Dialogs(Sub() Run(f, "menu利用期限継続a_staff_old_Click"))
        End Using
        Dim a = sc.RunFunc1(Of Integer, 管理者)(AddressOf psApp.Service.GetAdministratorByAdminID, admin.管理者ID)
        Assert.Equal(登録日.AddDays(365), a.登録日.Value)
        ' The administrator's six months stay unchanged.
        Assert.Equal(6, a.利用月数.Value)
    End Sub

    ''' <summary>Staff (the school tab's right click): ps年度 adds a year, psスクール科目 drops a subject; the tool shows both.</summary>
    <Fact>
    Public Sub スタッフは運用ツールから年度とスクール科目を開く()
        Dim s = School()
        Using f = Tool()
            Dim ck = Field(Of CheckBox)(f, "ckスタッフ専用")
            ' The staff box is made visible and ticked; the school panel's context menu then
            ' becomes the staff menu.
            ck.Visible = True
            ck.Checked = True
            Assert.Same(Member(f, "Contextスタッフツール"), Field(Of Panel)(f, "pnSchool").ContextMenuStrip)
            ' Next year, entered through the input box, is added by the dialog's 追加 button.
            Dim 年 = Today.Year + 1
            Answering(Sub() Run(f, "menu年度_Click"),
                      Sub(d) d.BeginInvoke(Sub()
                                               CommonCode.GetAllControls(d).OfType(Of Button).First(Function(b) b.Text = "追加").PerformClick()
                                               d.Close()
                                           End Sub),
                      Input(CStr(年)))
            Assert.Equal({年}, sc.RunFunc1(Of String, 年度())(AddressOf psApp.Service.GetYearsBySchoolID, s.スクールID).Select(Function(x) x.年.Value))
            ' The tool's shared year list is refreshed with the same year.
            Assert.Equal({年}, DirectCast(GetType(ps運用ツール).GetField("_年度c", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), 年度()).Select(Function(x) x.年.Value))
            Answering(Sub() Run(f, "menuスクール科目_Click"),
                      Sub(d) d.BeginInvoke(Sub()
                                               ' X01 is removed from the school's subjects on the
                                               ' right-hand list.
                                               SelectItems(Field(Of ListView)(d, "lv科目右"), "X01")
                                               Field(Of Button)(d, "btnRemove").PerformClick()
                                               d.Close()
                                           End Sub))
            Assert.Equal("S01", sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, s.スクールID).スクール科目)
            ' The tool's subject list shows the subject's name, not its ID.
            Assert.Equal({"Windows"}, Field(Of ListBox)(f, "lbスクール科目").Items.Cast(Of String))
        End Using
    End Sub

End Class
