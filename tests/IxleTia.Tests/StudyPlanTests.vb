Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.psService

''' <summary>
''' The learner's study plan, ps学習計画, through its own handlers against the premium
''' replacement (services.sh): plans made (new with tasks on a calendar day, wizard) and read back by the
''' form's Load, a due date moved, submission and its cancelling (a submitted plan is locked), tasks and
''' the plan deleted. Each test is a new user of a new course; dialogs are answered by a timer.
''' </summary>
Public Class StudyPlanTests

    Private Shared ReadOnly sc As New ServiceClientRun

    ''' <summary>A user with a course of the subjects S03, S04, S05, logged in as psApp.Login leaves it.</summary>
    Private Shared Sub ログイン()
        psApp.スクール = New スクール With {.スクールID = "11009001", .スクール科目 = "S03,S04,S05"}
        psApp.コース = sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = "11009001", .コース名 = "計画"})
        psApp.利用者 = sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn, {New 利用者 With {.スクールID = "11009001", .利用者ログインID = "p" & Now.Ticks, .コースID = psApp.コース.コースID}})(0)
        psApp.ログイン区分 = ログイン区分.利用者
    End Sub

    ''' <summary>A plan with tasks (科目ID, days from today) stored through the service.</summary>
    Private Shared Function 計画(ParamArray タスク() As KeyValuePair(Of String, Integer)) As 学習計画
        Dim k = sc.RunFunc1(Of 学習計画, 学習計画)(AddressOf psApp.Service.Add学習計画, New 学習計画 With {.利用者ID = psApp.利用者.利用者ID, .作成日 = Now, .提出済 = False})
        sc.RunFunc1(Of 学習計画タスク(), 学習計画タスク())(AddressOf psApp.Service.AddRange学習計画タスク,
            タスク.Select(Function(x) New 学習計画タスク With {.学習計画ID = k.学習計画ID, .科目ID = x.Key, .期日 = Today.AddDays(x.Value)}).ToArray)
        Return k
    End Function

    Private Shared Function T(科目ID As String, 日 As Integer) As KeyValuePair(Of String, Integer)
        Return New KeyValuePair(Of String, Integer)(科目ID, 日)
    End Function

    Private Shared Function 計画c() As 学習計画()
        Return sc.RunFunc1(Of Integer, 学習計画())(AddressOf psApp.Service.Get学習計画, psApp.利用者.利用者ID)
    End Function

    Private Shared Function タスクc() As 学習計画タスク()
        Return sc.RunFunc1(Of Integer(), 学習計画タスク())(AddressOf psApp.Service.GetRange学習計画タスク, 計画c.Select(Function(x) x.学習計画ID).ToArray).OrderBy(Function(x) x.期日).ToArray
    End Function

    ''' <summary>A control of a form (a WithEvents field: a property that is Friend in the program).</summary>
    Private Shared Function C(Of TM)(target As Object, name As String) As TM
        Return DirectCast(target.GetType.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target), TM)
    End Function

    Private Shared Sub Handler(target As Object, name As String, Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        target.GetType.GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {sender, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs body while a timer answers what it opens: a form whose type name is a key of steps goes to its
    ''' action; a message box is answered with the next of answers (its OK or Cancel button) and its text kept.
    ''' </summary>
    Private Shared Function Dialogs(body As Action, steps As Dictionary(Of String, Action(Of Form)), ParamArray answers() As String) As List(Of String)
        Dim shown As New List(Of String), seen As New HashSet(Of Form)
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso Not seen.Contains(x)).ToList
                                    If steps IsNot Nothing AndAlso steps.ContainsKey(f.GetType.Name) Then
                                        seen.Add(f) : steps(f.GetType.Name).Invoke(f)
                                    ElseIf f.GetType.Name.Contains("MessageBox") Then
                                        seen.Add(f)
                                        shown.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                                        Dim answer = If(answers.Length >= shown.Count, answers(shown.Count - 1), "OK")
                                        f.Controls.OfType(Of Button).First(Function(b) b.Text = answer).PerformClick()
                                    End If
                                Next
                            End Sub
        tm.Start()
        Try
            body()
        Finally
            tm.Stop()
        End Try
        Return shown
    End Function

    Private Shared Function 日付(d As Date) As Dictionary(Of String, Action(Of Form))
        Return New Dictionary(Of String, Action(Of Form)) From {{"ps日付選択", Sub(f)
                                                                          C(Of MonthCalendar)(f, "MonthCalendar1").SetDate(d)
                                                                          C(Of Button)(f, "btnOK").PerformClick()
                                                                      End Sub}}
    End Function

    Private Shared Function 開く() As ps学習計画
        Dim form As New ps学習計画
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub 新規の計画にカレンダーの日のタスクを足すと読み戻せる()
        ログイン()
        Dim 日 = Today.AddDays(3)
        Using form = 開く()
            Handler(form, "btn学習計画新規_Click")
            Dim 日のラベル = C(Of Panel)(form, "pnCalender").Controls.OfType(Of Label).First(Function(x) x.Name.StartsWith("T") AndAlso Equals(x.Tag, 日))
            Handler(form, "カレンダー_MouseDown", 日のラベル, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            C(Of RadioButton)(form, "rb科目タスク_科目を指定する").Checked = True
            C(Of ComboBox)(form, "cmb科目タスク").SelectedIndex = 1
            Handler(form, "btn学習計画タスク追加_Click")
            C(Of RadioButton)(form, "rb科目タスク_すべての科目").Checked = True
            Handler(form, "btn学習計画タスク追加_Click")
            Assert.Equal(4, C(Of ListView)(form, "lv学習計画タスク").Items.Count)
        End Using
        Assert.Single(計画c)
        Assert.Equal({"S03", "S04", "S04", "S05"}, タスクc.Select(Function(x) x.科目ID).OrderBy(Function(x) x))
        Assert.All(タスクc, Sub(x) Assert.Equal(日, x.期日.Value.Date))
        Using form = 開く()
            Assert.Equal(1, C(Of ListView)(form, "lv学習計画").Items.Count)
            Assert.Equal({"1/2", "2/2"}, C(Of ListView)(form, "lv学習計画タスクALL").Items.Cast(Of ListViewItem).Where(Function(x) x.SubItems(1).Text = "S04").Select(Function(x) x.SubItems(3).Text).OrderBy(Function(x) x))
        End Using
    End Sub

    <Fact>
    Public Sub ウィザードは選んだ科目の期日を最後の日まで割り振る()
        ログイン()
        Dim steps = 日付(Today.AddDays(10))
        steps.Add("ps選択", Sub(f)
                              Dim lv = C(Of ListView)(f, "lv選択")
                              lv.Items(0).Selected = True
                              lv.Items(2).Selected = True
                              C(Of Button)(f, "btnOK").PerformClick()
                          End Sub)
        Using form = 開く()
            Dialogs(Sub() Handler(form, "btn学習計画作成ウィザード_Click"), steps)
        End Using
        Assert.Single(計画c)
        Assert.Equal({"S03 " & Today.AddDays(5), "S05 " & Today.AddDays(10)}, タスクc.Select(Function(x) x.科目ID & " " & x.期日.Value.Date))
    End Sub

    <Fact>
    Public Sub タスクの期日をメニューから移動する()
        ログイン()
        計画(T("S03", 1), T("S04", 2))
        Using form = 開く()
            Dim all = C(Of ListView)(form, "lv学習計画タスクALL")
            all.Items(1).Selected = True
            Handler(form, "タスク一覧_MouseDown", all, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            form.Context学習計画タスク.Close()
            Dialogs(Sub() Handler(form, "menu学習計画タスク期日移動_Click"), 日付(Today.AddDays(7)))
        End Using
        Assert.Equal({Today.AddDays(1), Today.AddDays(7)}, タスクc.Select(Function(x) x.期日.Value.Date))
    End Sub

    ''' <summary>A task due in three days has three days left; one past its due date has none.</summary>
    <Fact>
    Public Sub タスクの期日まで残り日数()
        ログイン()
        計画(T("S03", 3), T("S04", -1))
        Assert.Equal({0, 3}, タスクc.Select(Function(x) x.本日の目標期日まで残り日数))
    End Sub

    <Fact>
    Public Sub 提出した計画は変更できず提出を取り消せる()
        ログイン()
        計画(T("S03", 1))
        Using form = 開く()
            Handler(form, "btn学習計画提出_Click")
            Assert.True(計画c()(0).提出済)
            Assert.Equal(Today, 計画c()(0).提出日.Value.Date)
            Assert.Equal({"提出済の学習計画は変更できません。"}, Dialogs(Sub() Handler(form, "btn学習計画タスク追加_Click"), Nothing))
            Assert.Single(タスクc)
            Handler(form, "menu学習計画提出取消_Click")
        End Using
        Assert.False(計画c()(0).提出済)
        Assert.Null(計画c()(0).提出日)
    End Sub

    ''' <summary>The plan from a published template keeps the service's task IDs: one task deleted goes on the service, the other stays.</summary>
    <Fact>
    Public Sub テンプレートから作成した計画のタスクを一つ削除する()
        ログイン()
        Dim t = sc.RunFunc1(Of 学習計画テンプレート, 学習計画テンプレート)(AddressOf psApp.Service.Add学習計画テンプレート, New 学習計画テンプレート With {.コースID = psApp.コース.コースID, .学習計画テンプレート名 = "前期", .作成日 = Now, .公開済 = True})
        sc.RunFunc1(Of 学習計画タスクテンプレート(), 学習計画タスクテンプレート())(AddressOf psApp.Service.AddRange学習計画タスクテンプレート, {
            New 学習計画タスクテンプレート With {.学習計画テンプレートID = t.学習計画テンプレートID, .科目ID = "S03", .期日 = Today.AddDays(1)},
            New 学習計画タスクテンプレート With {.学習計画テンプレートID = t.学習計画テンプレートID, .科目ID = "S04", .期日 = Today.AddDays(2)}})
        Using form = 開く()
            Dialogs(Sub() Handler(form, "btn学習計画テンプレートから作成_Click"), New Dictionary(Of String, Action(Of Form)) From {{"ps選択", Sub(f)
                                                                                                                               C(Of ListView)(f, "lv選択").Items(0).Selected = True
                                                                                                                               C(Of Button)(f, "btnOK").PerformClick()
                                                                                                                           End Sub}})
            C(Of ListView)(form, "lv学習計画").Items(0).Selected = True
            Dim all = C(Of ListView)(form, "lv学習計画タスクALL")
            all.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(2).Text = Format(Today.AddDays(2), "yyyy/MM/dd")).Selected = True
            Dialogs(Sub() Handler(form, "btn学習計画タスク削除ALL_Click"), Nothing, "OK")
            Assert.Equal(1, all.Items.Count)
        End Using
        Assert.Equal({"S03"}, タスクc.Select(Function(x) x.科目ID))
    End Sub

    ''' <summary>
    ''' A subject cleared on the service (Addクリア, as 管理ツール's 習熟度をクリアに移行 records it, for a user with no point summary yet) is the goal met of its
    ''' first task once the learner's session has loaded the course's clears and points (非同期処理 after login).
    ''' </summary>
    <Fact>
    Public Sub クリアした科目のタスクは達成になる()
        ログイン()
        psApp.コースc = {psApp.コース}
        計画(T("S03", 1))
        sc.RunFunc2(Of Integer, String, クリア)(AddressOf psApp.Service.Addクリア, psApp.利用者.利用者ID, "S03")
        次のログインで最初のタスクは達成()
    End Sub

    ''' <summary>The learner's session loads the course's clears and points (非同期処理 after login); the first task then reads 達成（期日前）.</summary>
    Private Sub 次のログインで最初のタスクは達成()
        Assert.Equal(DialogResult.OK, New 非同期処理(非同期処理.非同期処理タイプ.psApp_初期設定Async_ログイン).ShowDialog())
        Using form = 開く()
            Assert.Equal(CommonCode.GetResourceString("r161120110008226", "IxleTia.LocalizeResourceString") & "（" & CommonCode.GetResourceString("r161122160946966", "IxleTia.LocalizeResourceString") & "）",
                         C(Of ListView)(form, "lv学習計画タスクALL").Items(0).SubItems(4).Text)
        End Using
    End Sub

    ''' <summary>
    ''' A user with no point summary yet clears S03 in a study run (MasterLevel.クリア, as the clear mode's
    ''' 「クリアです！」 does); the run's end (学習ログ_アップロード) leaves the clear in the point summary, so the next login reads the goal met.
    ''' </summary>
    <Fact>
    Public Sub 学習でクリアした科目のタスクは次のログインで達成になる()
        ログイン()
        psApp.コースc = {psApp.コース}
        計画(T("S03", 1))
        Dalrorio.科目c.RemoveAll(Function(x) x.科目ID = "S03")
        Dim k = Dalrorio.科目c.Add("S03")
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {.問題 = {New DalrorioCloudService.問題 With {.科目ID = "S03", .問題ID = 1}}}
        Dim dir = Path.Combine(Path.GetTempPath(), "sp" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        k.習熟度c.データバインド(dir, "S03.MasterLevel.xml")
        psApp.プレミアムシステム有効 = True
        Try
            k.習熟度c.クリア(Nothing)
            psApp.学習ログ_アップロード(k, 60)
        Finally
            psApp.プレミアムシステム有効 = False
            Dalrorio.科目c.Remove(k)
        End Try
        次のログインで最初のタスクは達成()
        Assert.Equal(1, New 科目("S03").クリア)
    End Sub

    <Fact>
    Public Sub タスクと計画を削除する()
        ログイン()
        Dim k = 計画(T("S03", 1), T("S04", 2))
        Using form = 開く()
            Assert.Equal({"削除するタスクを選択してください。"}, Dialogs(Sub() Handler(form, "btn学習計画タスク削除_Click"), Nothing))
            C(Of ListView)(form, "lv学習計画タスクALL").Items(0).Selected = True
            Dialogs(Sub() Handler(form, "btn学習計画タスク削除ALL_Click"), Nothing, "Cancel")
            Assert.Equal(2, タスクc.Length)
            Dialogs(Sub() Handler(form, "btn学習計画タスク削除ALL_Click"), Nothing, "OK")
            Assert.Equal({"S04"}, タスクc.Select(Function(x) x.科目ID))
            Dialogs(Sub() Handler(form, "btn学習計画削除_Click"), Nothing)
            Assert.Equal(0, C(Of ListView)(form, "lv学習計画").Items.Count)
        End Using
        Assert.Empty(計画c)
        Assert.Empty(sc.RunFunc1(Of Integer(), 学習計画タスク())(AddressOf psApp.Service.GetRange学習計画タスク, {k.学習計画ID}))
    End Sub

End Class
