Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.psService

''' <summary>
''' The staff tool registers a school and its main operator, the school's people log in
''' through psApp.Login (RegisterSchoolID.ini names the school, as DorteRio psInitialSettings would), the staff
''' login checks the staff member, the session is opened and closed, the privacy consent is kept. The forms'
''' own handlers run against the premium replacement (services.sh); the dialogs they open are answered by a
''' timer, as StartMenuTests reads its message box.
''' </summary>
<Collection("ProductFolder")>
Public Class StaffToolTests

    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)

    ''' <summary>
    ''' Runs body while a timer answers the dialogs it opens: each step handles the next new form whose type name
    ''' contains its key. Other message boxes are closed; their messages (Mono's MessageBoxForm keeps it in
    ''' msgbox_text) are returned.
    ''' </summary>
    Private Shared Function Dialogs(body As Action, ParamArray steps() As KeyValuePair(Of String, Action(Of Form))) As List(Of String)
        Dim shown As New List(Of String), seen As New HashSet(Of Form), i = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso Not seen.Contains(x)).ToList
                                   If i < steps.Length AndAlso f.GetType.Name.Contains(steps(i).Key) Then
                                       seen.Add(f) : i += 1 : steps(i - 1).Value.Invoke(f)
                                   ElseIf f.GetType.Name.Contains("MessageBox") Then
                                       seen.Add(f) : shown.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))) : f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            body()
        Finally
            t.Stop()
        End Try
        Return shown
    End Function

    Private Shared Function Step_(key As String, action As Action(Of Form)) As KeyValuePair(Of String, Action(Of Form))
        Return New KeyValuePair(Of String, Action(Of Form))(key, action)
    End Function

    ''' <summary>Answers the premium login dialog with an ID and password.</summary>
    Private Shared Function ログイン入力(id As String, pw As String) As KeyValuePair(Of String, Action(Of Form))
        Return Step_("psログイン", Sub(f)
                                     DirectCast(Member(f, "txtログインID"), TextBox).Text = id
                                     DirectCast(Member(f, "txtパスワード"), TextBox).Text = pw
                                     DirectCast(Member(f, "btnOK"), Button).PerformClick()
                                 End Sub)
    End Function

    Private Shared ReadOnly キャンセル As KeyValuePair(Of String, Action(Of Form)) = Step_("psログイン", Sub(f) f.DialogResult = DialogResult.Cancel)

    ''' <summary>A school registered through the staff tool (新規, the names, 更新); its ID.</summary>
    Private Shared Function スタッフツールで登録(名前 As String, パスワード As String) As String
        Using tool As New psスタッフツール
            tool.Show()
            Handler(tool, "btn新規_Click")
            DirectCast(Member(tool, "txtスクール名"), TextBox).Text = 名前
            DirectCast(Member(tool, "txtメイン運用者名"), TextBox).Text = 名前 & "運用者"
            DirectCast(Member(tool, "txtメイン運用者パスワード"), TextBox).Text = パスワード
            DirectCast(Member(tool, "ck個人情報同意有効"), CheckBox).Checked = True
            Handler(tool, "btn更新_Click")
            Dim list As ListView = Member(tool, "lvスクール")
            Assert.Equal(名前, list.SelectedItems(0).SubItems(1).Text)
            Return list.SelectedItems(0).Text
        End Using
    End Function

    Private Shared Sub 登録スクール(id As String)
        File.WriteAllText(Path.Combine(Folder, "RegisterSchoolID.ini"), id)
    End Sub

    Private Shared ReadOnly sc As New ServiceClientRun

    <Fact>
    Public Sub スタッフツールで登録したスクールとメイン運用者を読み戻す()
        Dim id = スタッフツールで登録("登録校", "opepass1")
        Dim s = sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, id)
        Assert.Equal({"登録校", "登録校運用者", "opepass1"}, {s.スクール名, s.メイン運用者名, s.メイン運用者パスワード})
        Assert.True(s.個人情報同意有効)
        Assert.Matches("^11\d{6}$", id)
    End Sub

    ''' <summary>The template saved in SchoolBuilderTemplates gives a new school its settings.</summary>
    <Fact>
    Public Sub 新規スクールは選んだテンプレートの設定になる()
        CommonCode.DataContractシリアル化(New スクール With {.利用禁止 = True, .スクール区分 = "Corporation", .購入チェック製品 = "10"},
                                     Path.Combine(Dalrorio.GetPath(DalrorioPath.SchoolBuilderTemplates), "法人.xml"))
        Using tool As New psスタッフツール
            tool.Show()
            DirectCast(Member(tool, "cmbテンプレート"), ComboBox).SelectedItem = "法人"
            Handler(tool, "btn新規_Click")
            Assert.True(DirectCast(Member(tool, "ck利用禁止"), CheckBox).Checked)
            Assert.Equal("Corporation", DirectCast(Member(tool, "cmbスクール区分"), ComboBox).SelectedItem)
            Assert.Equal("10", DirectCast(Member(tool, "lbl購入チェック製品ID"), Label).Text)
        End Using
    End Sub

    ''' <summary>The main operator logs in (→ operations tool); the session opens on the server and closes at the end.</summary>
    <Fact>
    Public Sub メイン運用者がログインしてセッションが開き閉じる()
        Dim id = スタッフツールで登録("運用校", "opepass1")
        登録スクール(id)
        Dim r As String = Nothing
        Dialogs(Sub() r = psApp.Login(), ログイン入力("administrator", "opepass1"))
        Assert.Equal("True", r)
        Assert.Equal(ログイン区分.メイン運用者, psApp.ログイン区分)
        Assert.False(psApp.プレミアムシステム有効)
        Dim a = sc.RunFunc1(Of String, アクセス())(AddressOf psApp.Service.Getアクセス, id).Single
        Assert.Equal({"Accessing", "administrator"}, {a.Status, a.ログインID})
        ' The logout runs on its own thread and puts the server's answer in psApp's アクセス.
        psApp.アクセスログアウト()
        Dim セッション = GetType(psApp).GetField("アクセス", BindingFlags.Static Or BindingFlags.NonPublic)
        For i = 1 To 100
            If DirectCast(セッション.GetValue(Nothing), アクセス).Status <> "Accessing" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Using 管理 As New psアクセス管理({id}) ' the staff tool's アクセス管理 of the school: status and logout time
            管理.Show()
            Dim 行 = Member(Of ListView)(管理, "lv").Items(0)
            Assert.Equal("Logout", 行.SubItems(5).Text)
            Assert.NotEqual("", 行.SubItems(7).Text)
        End Using
        Assert.Contains(sc.RunFunc1(Of String, LoginLogData())(AddressOf psApp.Service.GetLoginLogsBySchoolID, id), Function(x) x.LoginType = "メイン運用者")
    End Sub

    <Fact>
    Public Sub パスワード違いとスクールID違いはコードのメッセージ()
        Dim id = スタッフツールで登録("違い校", "opepass1")
        登録スクール(id)
        Dim r As String = Nothing
        Dim shown = Dialogs(Sub() r = psApp.Login(), ログイン入力("administrator", "wrong"), キャンセル)
        Assert.Equal("False", r)
        Assert.Equal({"ログインIDまたはパスワードが違います"}, shown)
        ' A school that keeps no personal data stores the password's MD5: another password of as many kana is still wrong.
        Dim s = sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, id)
        s.個人情報を登録しない = True : s.メイン運用者パスワード = CommonCode.MD5暗号化("さくらさく")
        sc.RunSub1(Of スクール)(AddressOf psApp.Service.UpdateSchool, s)
        shown = Dialogs(Sub() r = psApp.Login(), ログイン入力("administrator", "もみじもみ"), キャンセル)
        Assert.Equal({"False", "ログインIDまたはパスワードが違います"}, {r, shown.Single})
        登録スクール("19999999")
        shown = Dialogs(Sub() r = psApp.Login())
        Assert.Equal("False", r)
        Assert.Equal({CommonCode.GetResourceString("r161121103324225", "IxleTia.LocalizeResourceString")}, shown)
    End Sub

    ''' <summary>An administrator and a user of the school log in; only the user's session is the premium system.</summary>
    <Fact>
    Public Sub 管理者と利用者がログインする()
        Dim id = スタッフツールで登録("利用校", "opepass1")
        Dim course = sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = id, .コース名 = "講座"})
        sc.RunFunc1(Of 管理者, 管理者)(AddressOf psApp.Service.AddAdministratorReturn, New 管理者 With {.スクールID = id, .管理者ログインID = "t1", .管理者名 = "先生", .管理者パスワード = "tpass1"})
        Dim u = ps運用ツール.既定の利用者新規作成(id, "u1")
        u.利用者パスワード = "upass1" : u.コースID = course.コースID
        sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn, {u})
        登録スクール(id)
        Dim r As String = Nothing
        Dialogs(Sub() r = psApp.Login(), ログイン入力("t1", "tpass1"))
        Assert.Equal({"True", "管理者", "先生"}, {r, psApp.ログイン区分.ToString, psApp.管理者.管理者名})
        Assert.False(psApp.プレミアムシステム有効)
        Dialogs(Sub() r = psApp.Login(), ログイン入力("u1", "upass1"))
        Assert.Equal({"True", "利用者", "講座"}, {r, psApp.ログイン区分.ToString, psApp.コース.コース名})
        Assert.True(psApp.プレミアムシステム有効)
    End Sub

    ''' <summary>A user of a school with consent on agrees once; the next start finds the consent on the server.</summary>
    <Fact>
    Public Sub 個人情報同意は一度だけ求められる()
        Dim id = スタッフツールで登録("同意校", "opepass1")
        sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn, {New 利用者 With {.スクールID = id, .利用者ログインID = "u1", .利用者パスワード = "upass1"}})
        登録スクール(id)
        Dialogs(Sub() psApp.Login(), ログイン入力("u1", "upass1"))
        Dim 同意 = GetType(Dalrorio).Assembly.GetType("IxleTia.StartUp").GetMethod("個人情報同意処理")
        Dalrorio.個人情報同意 = Nothing
        Assert.True(Dalrorio.個人情報同意を行う)
        Dim r As Boolean
        Dialogs(Sub() r = 同意.Invoke(Nothing, Nothing), Step_("Agreement_PrivacyPolicy", Sub(f) DirectCast(Member(f, "btnYes"), Button).PerformClick()))
        Assert.True(r)
        Dalrorio.個人情報同意 = Nothing
        Dim opened = False
        Dialogs(Sub() r = 同意.Invoke(Nothing, Nothing), Step_("Agreement_PrivacyPolicy", Sub(f)
                                                                                            opened = True
                                                                                            f.Close()
                                                                                        End Sub))
        Assert.True(r)
        Assert.False(opened)
    End Sub

    ''' <summary>The staff login takes a staff member of Dalrorio.Staffs, then logs into the school as its main operator.</summary>
    <Fact>
    Public Sub スタッフログインはスタッフを確かめてからスクールに入る()
        Dim id = スタッフツールで登録("スタッフ校", "opepass1")
        Dim staff = Dalrorio.Staffs.First
        Using dlg As New psスタッフログイン
            dlg.Show()
            DirectCast(Member(dlg, "txtスタッフID"), TextBox).Text = staff.StaffID
            DirectCast(Member(dlg, "txtスタッフパスワード"), TextBox).Text = "wrong"
            DirectCast(Member(dlg, "txtスクールID"), TextBox).Text = id
            Assert.Equal({"パスワードが不適切です"}, Dialogs(Sub() Handler(dlg, "btnOK_Click")))
            Assert.Equal(DialogResult.None, dlg.DialogResult)
            DirectCast(Member(dlg, "txtスタッフパスワード"), TextBox).Text = staff.StaffPassword
            Handler(dlg, "btnOK_Click")
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal(ログイン区分.メイン運用者, psApp.ログイン区分)
            Assert.Equal(id, psApp.スクールID)
        End Using
    End Sub

    ''' <summary>AutomaticUserRegistration.ini names the school: this PC's key becomes a user of its first course.</summary>
    <Fact>
    Public Sub 利用者自動登録はこのPCの利用者を作ってログインする()
        Dim id = スタッフツールで登録("自動登録校", "opepass1")
        Dim course = sc.RunFunc1(Of コース, コース)(AddressOf psApp.Service.AddCourseReturn, New コース With {.スクールID = id, .コース名 = "自動講座"})
        Dim ini = Path.Combine(Folder, "AutomaticUserRegistration.ini")
        File.WriteAllText(ini, id)
        Try
            Assert.Equal("", Dalrorio.利用者自動登録Manager.ログイン())
        Finally
            File.Delete(ini)
        End Try
        Dim u = sc.RunFunc2(Of String, String(), 利用者())(AddressOf psApp.Service.GetUsersByLoginID, id, {Dalrorio.DalrorioUniqueKey}).Single
        Assert.Equal(course.コースID, u.コースID)
        Assert.Equal({ログイン区分.利用者.ToString, "自動講座"}, {psApp.ログイン区分.ToString, psApp.コース.コース名})
    End Sub

    ''' <summary>The year update moves the selected school's year start on a year and adds that year with the last limit.</summary>
    <Fact>
    Public Sub スクール年度更新で年度開始日と年度が進む()
        Dim id = スタッフツールで登録("年度校", "opepass1")
        Dim s = sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, id)
        sc.RunFunc1(Of 年度, 年度)(AddressOf psApp.Service.AddYear, New 年度 With {.スクールID = id, .年 = s.年度開始日.Value.Year, .利用者登録最大数 = 40})
        Using tool As New psスタッフツール
            tool.Show()
            DirectCast(Member(tool, "lvスクール"), ListView).Items.Cast(Of ListViewItem).First(Function(x) x.Text = id).Selected = True
            Dialogs(Sub() Handler(tool, "menuスクール年度更新_Click"), Step_("MessageBox", Sub(f) f.DialogResult = DialogResult.OK))
        End Using
        Assert.Equal(CType(s.年度開始日.Value.AddYears(1), Date?), sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, id).年度開始日)
        Dim y = sc.RunFunc1(Of String, 年度())(AddressOf psApp.Service.GetYearsBySchoolID, id).OrderBy(Function(x) x.年).Last
        Assert.Equal({s.年度開始日.Value.Year + 1, 40}, {y.年.Value, y.利用者登録最大数.Value})
    End Sub

    ''' <summary>The staff's login log of a school: 削除 the selected log (none selected: the code's message), すべて削除 the rest.</summary>
    <Fact>
    Public Sub ログインログを選んで削除しすべて削除する()
        Dim id = スタッフツールで登録("ログ校", "opepass1")
        For Each n In {"a1", "a2", "a3"}
            sc.RunFunc1(Of アクセス, アクセス)(AddressOf psApp.Service.アクセスログイン, New アクセス With {.スクールID = id, .ログインID = n, .ログイン名 = n, .ログイン区分 = "管理者"})
        Next
        Dim ログ = Function() sc.RunFunc1(Of String, LoginLogData())(AddressOf psApp.Service.GetLoginLogsBySchoolID, id)
        Using f As New psログインログ({id})
            f.Show()
            Dim lv As ListView = Member(f, "lvログインログ")
            Dim 待つ = Sub(件数 As Integer)
                         For i = 1 To 100
                             Application.DoEvents()
                             If DirectCast(Member(f, "lblダウンロード件数"), Label).Text = "ダウンロード件数：" & 件数 Then Exit For
                             Threading.Thread.Sleep(100)
                         Next
                         Assert.Equal(件数, lv.Items.Count)
                     End Sub
            待つ(3)
            Assert.Equal({"削除するログインログを選択してください"}, Dialogs(Sub() Handler(f, "menu削除_Click")))
            Dim 選択 = lv.Items.Cast(Of ListViewItem).First(Function(x) x.SubItems(5).Text = "a2")
            選択.Selected = True
            Handler(f, "menu削除_Click")
            待つ(2)
            Assert.Equal({"a1", "a3"}, ログ().Select(Function(x) x.LoginID).OrderBy(Function(x) x))
            Handler(f, "menuすべて削除_Click")
            待つ(0)
            Assert.Empty(ログ())
        End Using
    End Sub

End Class
