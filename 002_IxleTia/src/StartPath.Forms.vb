' Forms and classes the start path (StartUp.vb) opens: the start-up skill check welcome, the premium
' staff login, course choice, administrator-as-user login, the personal-data consent and the user
' CSV upload with its log.

''' <summary>起動時スキルチェックの案内。はい＝始める（DialogResult.Yes）。「次回から表示しない」は閉じるときに保存する。</summary>
Public Class スタートアップスキルチェックへようこそ
    Inherits Form

    ''' <summary>
    ''' Read only when the form closes, so ticking it is saved whether the user then answers はい or
    ''' いいえ or just closes the window.
    ''' </summary>
    Friend WithEvents ck表示しない As New CheckBox With {.Text = "次回から表示しない", .AutoSize = True, .Location = New Point(12, 84)}

    Public Sub New()
        Text = "スタートアップスキルチェック"
        ' When the subject ID is missing from the subject master, the null-conditional gives
        ' Nothing, and concatenating Nothing in VB yields an empty string, so the label shows
        ' empty quotes rather than failing.
        Dim 科目名 = Dalrorio.科目マスターc.FindBy科目ID(Dalrorio.スタートアップスキルチェック科目ID)?.科目名
        ' The はい and いいえ buttons carry DialogResult values, so clicking either one closes the
        ' modal dialog with Yes or No without any handler.
        Controls.AddRange({New Label With {.Text = "ようこそ。" & vbCrLf & "スキルチェック「" & 科目名 & "」を始めますか？", .Location = New Point(12, 12), .Size = New Size(376, 60)},
                           ck表示しない,
                           New Button With {.Text = "はい", .DialogResult = DialogResult.Yes, .Location = New Point(226, 80)},
                           New Button With {.Text = "いいえ", .DialogResult = DialogResult.No, .Location = New Point(308, 80)}})
        ClientSize = New Size(400, 116)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub スタートアップスキルチェックへようこそ_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed runs however the form is closed, title-bar close included; it only ever
        ' writes True, so unticking never resets a saved setting.
        If ck表示しない.Checked Then Dalrorio.スタートアップスキルチェック表示しない = True
    End Sub
End Class

''' <summary>
''' PSスタッフ（Dalrorio.Staffs のスタッフID とパスワードで確かめる。スタッフログイン と同じ）が任意のスクールに
''' 利用者のパスワードなしでログインする。ログインID なし／administrator＝メイン運用者、
''' ほかは管理者、利用者の順に探す。契約期間・利用禁止の確認は通常のログインと同じ。
''' スタンドアロン＝SimpleLogin、大学生協＝Lanvitro（利用者識別区分を Lanvitro にする）。
''' </summary>
Public Class psスタッフログイン
    Inherits Form

    ''' <summary>
    ''' Tells the caller which path to take after the dialog; コース選択 asks the caller to open the
    ''' course choice next, and Cancel is what comes back unless 終了 ran.
    ''' </summary>
    Public Enum DialogResult区分
        Cancel
        OK
        コース選択
        SimpleLogin
        SimpleLoginTool
        Lanvitro
    End Enum

    ''' <summary>
    ''' Starts as Cancel, so closing through キャンセル, Esc or the title bar returns Cancel because 終了
    ''' never ran.
    ''' </summary>
    Private m_結果 As DialogResult区分 = DialogResult区分.Cancel
    Friend WithEvents txtスタッフID As New TextBox With {.Location = New Point(100, 16), .Width = 200}
    Friend WithEvents txtスタッフパスワード As New TextBox With {.Location = New Point(100, 48), .Width = 200, .UseSystemPasswordChar = True}
    Friend WithEvents txtスクールID As New TextBox With {.Location = New Point(100, 80), .Width = 200}
    Friend WithEvents txtログインID As New TextBox With {.Location = New Point(100, 112), .Width = 200}
    Friend WithEvents btnOK As New Button With {.Text = "ログイン", .Location = New Point(12, 148)}
    Friend WithEvents btnSimpleLogin As New Button With {.Text = "スタンドアロン", .Location = New Point(93, 148), .Width = 90}
    Friend WithEvents btnLanvitro As New Button With {.Text = "大学生協", .Location = New Point(189, 148)}
    ''' <summary>
    ''' Only this button closes the form without 終了, which leaves m_結果 at Cancel.
    ''' </summary>
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(270, 148)}

    Public Sub New()
        Text = "スタッフログイン"
        Controls.AddRange({New Label With {.Text = "スタッフID", .Location = New Point(12, 19), .AutoSize = True},
                           New Label With {.Text = "パスワード", .Location = New Point(12, 51), .AutoSize = True},
                           New Label With {.Text = "スクールID", .Location = New Point(12, 83), .AutoSize = True},
                           New Label With {.Text = "ログインID", .Location = New Point(12, 115), .AutoSize = True},
                           txtスタッフID, txtスタッフパスワード, txtスクールID, txtログインID, btnOK, btnSimpleLogin, btnLanvitro, btnキャンセル})
        ClientSize = New Size(357, 184)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        AcceptButton = btnOK
        CancelButton = btnキャンセル
    End Sub

    ''' <summary>
    ''' Shadows replaces Form.ShowDialog only for callers holding this class's type; the base
    ''' DialogResult is discarded and the value set by 終了 is returned instead.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult区分
        MyBase.ShowDialog()
        Return m_結果
    End Function

    ''' <summary>
    ''' m_結果 is written before DialogResult because setting DialogResult ends the modal loop, after
    ''' which ShowDialog reads m_結果.
    ''' </summary>
    Private Sub 終了(ByVal 結果 As DialogResult区分)
        m_結果 = 結果
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Shared by both standalone buttons: the user stays logged out with the premium system off,
    ''' the identification kind is always Lanvitro, and 識別区分有効 alone decides whether it applies
    ''' (False for スタンドアロン, True for 大学生協).
    ''' </summary>
    Private Sub スタンドアロン(ByVal 識別区分有効 As Boolean)
        psApp.ログイン区分 = ログイン区分.未ログイン
        psApp.プレミアムシステム有効 = False
        Dalrorio.スタッフログイン利用者識別区分有効 = 識別区分有効
        Dalrorio.スタッフログイン利用者識別区分 = 利用者識別区分.Lanvitro
    End Sub

    ''' <summary>The staff member as スタッフログイン checks one: ID in Dalrorio.Staffs, then its password.</summary>
    Private Function スタッフ確認() As Boolean
        ' The checks run in order (empty ID, empty password, unknown ID, wrong password); the
        ' first one that fails shows its message and returns False, leaving StaffLoginType
        ' untouched.
        If txtスタッフID.Text = "" Then MsgBox("ログインIDを入力してください") : Return False
        If txtスタッフパスワード.Text = "" Then MsgBox("パスワードを入力してください") : Return False
        ' Only the first staff entry with a matching ID is checked, so a duplicated ID never
        ' reaches its later entries.
        Dim A As Staff = Dalrorio.Staffs.Where(Function(x) x.StaffID = txtスタッフID.Text).FirstOrDefault
        If A Is Nothing Then MsgBox("このスタッフは存在しません") : Return False
        If A.StaffPassword <> txtスタッフパスワード.Text Then MsgBox("パスワードが不適切です") : Return False
        ' Set only once both the ID and the password have matched.
        Dalrorio.StaffLoginType = If(A.Administrator, StaffLoginType.Administrator, StaffLoginType.Staff)
        Return True
    End Function

    Private Sub btnSimpleLogin_Click(sender As Object, e As EventArgs) Handles btnSimpleLogin.Click
        ' The staff check comes first, so a failure leaves the dialog open and changes no login
        ' state.
        If Not スタッフ確認() Then Exit Sub
        スタンドアロン(False)
        終了(DialogResult区分.SimpleLogin)
    End Sub

    Private Sub btnLanvitro_Click(sender As Object, e As EventArgs) Handles btnLanvitro.Click
        ' Same as the standalone button, except that the identification kind is switched on.
        If Not スタッフ確認() Then Exit Sub
        スタンドアロン(True)
        終了(DialogResult区分.Lanvitro)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not スタッフ確認() Then Exit Sub
        ' Both inputs are trimmed, so an entry of "  administrator " still counts as the main
        ' operator.
        Dim スクールID = txtスクールID.Text.Trim
        Dim ログインID = txtログインID.Text.Trim
        ' An empty login ID or exactly "administrator" means the main operator, so the
        ' administrator and user lookups below are skipped and only the school and its courses are
        ' fetched.
        Dim メイン運用者 = ログインID = "" OrElse ログインID = "administrator"
        Dim sc As New ServiceClientRun
        Dim スクール0 As psService.スクール = Nothing
        Dim コースc0 As psService.コース() = Nothing
        Dim 管理者0 As psService.管理者 = Nothing
        Dim コース管理者c0 As psService.コース管理者() = Nothing
        Dim 利用者c As psService.利用者() = Nothing
        ' A ServiceClientRunException anywhere in the Try restarts every call from GetSchool; Exit
        ' Do is reached only after the whole block succeeds.
        Do
            Try
                スクール0 = sc.RunFunc1(Of String, psService.スクール)(AddressOf psApp.Service.GetSchool, スクールID, "")
                If スクール0 IsNot Nothing Then
                    コースc0 = sc.RunFunc1(Of String, psService.コース())(AddressOf psApp.Service.GetCoursesBySchoolID, スクールID, "")
                    If Not メイン運用者 Then
                        ' The administrator lookup comes first, and users are searched only when
                        ' it finds none, so a login ID held by both an administrator and a user
                        ' logs in as the administrator.
                        Dim 管理者ID = sc.RunFunc2(Of String, String, Integer?)(AddressOf psApp.Service.GetAdminIDByLoginID, スクールID, ログインID, "")
                        If 管理者ID IsNot Nothing Then
                            管理者0 = sc.RunFunc1(Of Integer, psService.管理者)(AddressOf psApp.Service.GetAdministratorByAdminID, 管理者ID.Value, "")
                            コース管理者c0 = sc.RunFunc1(Of String, psService.コース管理者())(AddressOf psApp.Service.GetCourseAdministratorsBySchoolID, スクールID, "")
                        Else
                            利用者c = sc.RunFunc2(Of String, String(), psService.利用者())(AddressOf psApp.Service.GetUsersByLoginID, スクールID, {ログインID}, "")
                        End If
                    End If
                End If
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        ' An unknown school shows the message and leaves the dialog open for another try; none of
        ' the later checks run.
        If スクール0 Is Nothing Then MsgBox(GetResourceString("r161121103324225", "IxleTia.LocalizeResourceString")) : Exit Sub
        ' The contract check takes no argument, so the school is stored on psApp before it runs,
        ' and it stays stored when a later check fails.
        psApp.スクール = スクール0
        If Not psApp.スクール_契約期間内かどうか() Then MsgBox(GetResourceString("r161121103423782", "IxleTia.LocalizeResourceString")) : Exit Sub
        If psApp.スクール.利用禁止 Then MsgBox(GetResourceString("r161121103439771", "IxleTia.LocalizeResourceString")) : Exit Sub
        psApp.コースc = コースc0

        ' The kind is chosen in order: main operator, then the administrator found, then the first
        ' user found; if none matched, the dialog stays open.
        If メイン運用者 Then
            psApp.ログイン区分 = ログイン区分.メイン運用者
        ElseIf 管理者0 IsNot Nothing Then
            psApp.管理者 = 管理者0
            psApp.ログイン区分 = ログイン区分.管理者
            ' If() turns a Nothing result into an empty array; only this administrator's rows are
            ' kept, so for rows belonging to administrators 5 and 7, administrator 5 keeps only
            ' its own.
            psApp.コース管理者c = If(コース管理者c0, {}).Where(Function(x) x.管理者ID = 管理者0.管理者ID).ToArray
        ElseIf 利用者c IsNot Nothing AndAlso 利用者c.Length <> 0 Then
            ' Only the first user returned for the login ID is used.
            psApp.利用者 = 利用者c(0)
            psApp.ログイン区分 = ログイン区分.利用者
        Else
            MsgBox("ログインIDが見つかりません") : Exit Sub
        End If
        Dalrorio.スタッフログイン利用者識別区分有効 = False
        ' The premium system is switched on only for a user login; the main operator and
        ' administrators get False.
        psApp.プレミアムシステム有効 = psApp.ログイン区分 = ログイン区分.利用者

        Select Case psApp.ログイン区分
            Case ログイン区分.利用者
                ' A user login must finish the asynchronous start-up; if that dialog does not
                ' return OK, this dialog stays open with psApp already set to the user.
                If New 非同期処理(非同期処理.非同期処理タイプ.psApp_初期設定Async_ログイン).ShowDialog <> DialogResult.OK Then Exit Sub
            Case ログイン区分.管理者
                ' Two or more assigned courses hand the choice to psコース選択 through コース選択; exactly
                ' one is set here; with none, psApp.コース is left as it was.
                If psApp.コース管理者c.Length > 1 Then 終了(DialogResult区分.コース選択) : Exit Sub
                ' FirstOrDefault gives Nothing when the course list is Nothing or lacks the
                ' assigned course ID.
                If psApp.コース管理者c.Length = 1 Then psApp.コース = psApp.コースc?.FirstOrDefault(Function(x) x.コースID = psApp.コース管理者c(0).コースID)
        End Select
        終了(DialogResult区分.OK)
    End Sub
End Class

''' <summary>コースを選ぶ（管理者は担当コース、ほかはスクールのすべてのコース）。OK で psApp.コース に置く。</summary>
Public Class psコース選択
    Inherits Form

    Friend WithEvents lstコース As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "コース名"}

    Public Sub New()
        Text = "コース選択"
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        Dim ok As New Button With {.Text = "OK", .Location = New Point(120, 6)}
        ' Without a selected course the OK button does nothing, so the form can only close with a
        ' course or through キャンセル.
        AddHandler ok.Click, Sub() If lstコース.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
        下.Controls.AddRange({ok, New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(201, 6)}})
        Controls.Add(lstコース)
        Controls.Add(下)
        ClientSize = New Size(290, 240)
        StartPosition = FormStartPosition.CenterScreen
        ' A double-click goes through the OK handler, so it obeys the same selection rule.
        AddHandler lstコース.DoubleClick, Sub() ok.PerformClick()
        Dim コースc = If(psApp.コースc, {})
        ' An administrator sees only courses that have a コース管理者 row with the same course ID; for
        ' example, rows for courses 3 and 8 reduce the school's list to those two.
        If psApp.ログイン区分 = ログイン区分.管理者 Then
            コースc = コースc.Where(Function(c) psApp.コース管理者c.Any(Function(x) x.コースID = c.コースID)).ToArray
        End If
        lstコース.Items.AddRange(コースc)
    End Sub

    Private Sub psコース選択_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Written only for OK; cancelling leaves psApp.コース unchanged.
        If DialogResult = DialogResult.OK Then psApp.コース = DirectCast(lstコース.SelectedItem, psService.コース)
    End Sub
End Class

''' <summary>管理者がコース（コースがなければスクール）の利用者を選んで、その利用者としてログインする。</summary>
Public Class ps利用者としてログイン
    Inherits Form

    Friend WithEvents lst利用者 As New ListBox With {.Dock = DockStyle.Fill}
    ''' <summary>
    ''' Kept in the same order as the list items, so ログイン can pick a user by SelectedIndex.
    ''' </summary>
    Private ReadOnly m_利用者c As psService.利用者()

    Public Sub New()
        Text = "利用者としてログイン"
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        Dim ok As New Button With {.Text = "ログイン", .Location = New Point(120, 6)}
        AddHandler ok.Click, AddressOf ログイン
        AddHandler lst利用者.DoubleClick, AddressOf ログイン
        下.Controls.AddRange({ok, New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(201, 6)}})
        Controls.Add(lst利用者)
        Controls.Add(下)
        ClientSize = New Size(290, 300)
        StartPosition = FormStartPosition.CenterScreen
        Dim sc As New ServiceClientRun
        ' Any ServiceClientRunException repeats the fetch; without a course on psApp, the whole
        ' school's users are listed.
        Do
            Try
                If psApp.コース Is Nothing Then
                    m_利用者c = sc.RunFunc1(Of String, psService.利用者())(AddressOf psApp.Service.GetUsersBySchoolID, psApp.スクールID, "")
                Else
                    m_利用者c = sc.RunFunc1(Of Integer, psService.利用者())(AddressOf psApp.Service.GetUsersByCourseID, psApp.コース.コースID, "")
                End If
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        ' A Nothing result from the service becomes an empty array, so the list is simply empty.
        m_利用者c = If(m_利用者c, {})
        ' Each row is the login ID and the name, joined by a full-width space.
        lst利用者.Items.AddRange(m_利用者c.Select(Function(x) x.利用者ログインID & "　" & x.利用者名).ToArray)
    End Sub

    Private Sub ログイン(sender As Object, e As EventArgs)
        If lst利用者.SelectedIndex < 0 Then Exit Sub
        ' psApp is switched to the chosen user before the start-up runs; if that start-up fails,
        ' the form stays open but psApp still points to this user.
        psApp.利用者 = m_利用者c(lst利用者.SelectedIndex)
        psApp.ログイン区分 = ログイン区分.利用者
        psApp.プレミアムシステム有効 = True
        If New 非同期処理(非同期処理.非同期処理タイプ.psApp_初期設定Async_ログイン).ShowDialog = DialogResult.OK Then DialogResult = DialogResult.OK
    End Sub
End Class

''' <summary>
''' 個人情報の取り扱いへの同意。同意する＝この利用者識別子の同意を登録して Dalrorio.個人情報同意 に置く（DialogResult.Yes）。
''' 閲覧のみ のときは閉じるだけ。
''' </summary>
Public Class Agreement_PrivacyPolicy
    Inherits Form

    Friend WithEvents txtAgreement As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical,
        .Text = "ナレローは、学習の支援と学習状況の把握のため、学習履歴・試験結果などの情報を収集して利用します。" & vbCrLf &
                "収集した情報は、法令に基づく場合を除き、ご本人の同意なく第三者に提供しません。" & vbCrLf & vbCrLf &
                "上記に同意いただける場合は［同意する］を押してください。"}
    ''' <summary>
    ''' Unlike btnNo it carries no DialogResult; its handler returns Yes only after the consent has
    ''' been registered.
    ''' </summary>
    Friend WithEvents btnYes As New Button With {.Text = "同意する", .Location = New Point(248, 6), .Width = 90}
    Friend WithEvents btnNo As New Button With {.Text = "同意しない", .DialogResult = DialogResult.No, .Location = New Point(344, 6), .Width = 90}

    Public Sub New(ByVal 閲覧のみ As Boolean)
        Text = "個人情報の取り扱いについて"
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        下.Controls.AddRange({btnYes, btnNo})
        Controls.Add(txtAgreement)
        Controls.Add(下)
        ClientSize = New Size(446, 300)
        StartPosition = FormStartPosition.CenterScreen
        ' In view-only mode the agree button is hidden and the other button reads 閉じる, but closing
        ' still returns No.
        btnYes.Visible = Not 閲覧のみ
        If 閲覧のみ Then btnNo.Text = "閉じる"
    End Sub

    ''' <summary>この利用者識別子の同意（ないときは Nothing）</summary>
    Public Shared Function Download個人情報同意() As psService.個人情報同意
        Dim sr As New ServiceClientRun
        ' Return is the only way out of this loop; each ServiceClientRunException is swallowed and
        ' the call repeated, and Nothing from the service is returned as it is.
        Do
            Try
                Return sr.RunFunc1(Of psService.利用者識別子, psService.個人情報同意)(AddressOf psApp.Service.Get個人情報同意, Dalrorio.利用者識別子, "")
            Catch ex As ServiceClientRunException
            End Try
        Loop
    End Function

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        Dim utid = Dalrorio.利用者識別子
        ' The record copies every field of the current user identifier and stamps the consent date
        ' in UTC.
        Dim a As New psService.個人情報同意 With {.利用者識別区分 = utid.利用者識別区分, .スクールID = utid.スクールID, .利用者ID = utid.利用者ID,
            .DalrorioUniqueKey = utid.DalrorioUniqueKey, .同意日 = Date.UtcNow}
        Dim sr As New ServiceClientRun
        Do
            Try
                ' What the service returns, not the local record a, is stored on Dalrorio.
                Dalrorio.個人情報同意 = sr.RunFunc1(Of psService.個人情報同意, psService.個人情報同意)(AddressOf psApp.Service.Add個人情報同意, a, "個人情報同意")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        ' Reached only after the registration call has returned without an exception.
        DialogResult = DialogResult.Yes
    End Sub
End Class

''' <summary>
''' 利用者情報 CSV（UserUploadFile）をプレミアムシステムへ登録する。1 行＝スクールID, ログインID, 利用者名, パスワード[, コースID]。
''' 1 列目が「スクールID」の行は見出しとして飛ばす。既にいるログインIDは更新、いなければ追加。
''' 結果は AdminData\UserUploadLog に 1 回 1 ファイルで残す。戻り値は "" ＝すべて成功、ほかはエラーの知らせ。
''' </summary>
Public Class UserUserUploader

    Public Shared ReadOnly Property UserUploadFile As String
        Get
            ' Read from the current user's Dalrorio registry key, with an empty string when the
            ' value is absent.
            Return Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "UserUploadFile", "")
        End Get
    End Property

    Public Shared Function アップロード() As String
        Dim ログ As New List(Of String) From {Now.ToString & "　" & UserUploadFile}
        Dim エラー数 = 0
        ' A missing file or a CSV that cannot be read counts as one error and leaves an empty row
        ' list, so a log file is still written and the error message returned.
        Dim 行c = If(IO.File.Exists(UserUploadFile), CommonCode.CSVToList_エンコード取得(UserUploadFile), Nothing)
        If 行c Is Nothing Then
            ログ.Add("CSVファイルを読み込めません")
            エラー数 = 1
            行c = New List(Of String())
        End If
        ' Each school is looked up once per upload; a Nothing result is cached too, so every row
        ' of an unknown school fails without another call.
        Dim スクールc As New Dictionary(Of String, psService.スクール)
        Dim sc As New ServiceClientRun
        For i = 0 To 行c.Count - 1
            Dim f = 行c(i)
            ' Empty rows and header rows are skipped without a log entry.
            If f.Length = 0 OrElse f(0) = "スクールID" Then Continue For
            ' The label uses a one-based row number and the first two fields; the third row
            ' "S001,u01,…" gives "3行目：S001,u01：".
            Dim 行 = (i + 1) & "行目：" & String.Join(",", f.Take(2)) & "："
            Try
                ' Every exception, service errors included, goes to the Catch below, which counts
                ' the row as an error and moves on to the next row; nothing here is retried.
                If f.Length < 4 Then Throw New Exception("項目が足りません")
                If Not スクールc.ContainsKey(f(0)) Then スクールc(f(0)) = sc.RunFunc1(Of String, psService.スクール)(AddressOf psApp.Service.GetSchool, f(0), "")
                Dim スクール = スクールc(f(0))
                If スクール Is Nothing Then Throw New Exception("スクールがありません")
                Dim 既存 = sc.RunFunc2(Of String, String(), psService.利用者())(AddressOf psApp.Service.GetUsersByLoginID, f(0), {f(1)}, "")
                ' An existing user with that login ID is updated in place; otherwise a default new
                ' user is built for the school and login ID.
                Dim 利 = If(既存 IsNot Nothing AndAlso 既存.Length <> 0, 既存(0), ps運用ツール.既定の利用者新規作成(f(0), f(1)))
                利.利用者名 = f(2)
                利.利用者パスワード = If(スクール.個人情報を登録しない.GetValueOrDefault AndAlso f(3) <> "", MD5暗号化(f(3)), f(3))
                ' The course ID is changed only when a non-empty fifth field exists; a non-numeric
                ' value makes CInt throw, which fails the row.
                If f.Length > 4 AndAlso f(4) <> "" Then 利.コースID = CInt(f(4))
                ' A 利用者ID of 0 marks a user not yet stored, so it is added; any other ID is
                ' updated.
                If 利.利用者ID = 0 Then
                    sc.RunFunc1(Of psService.利用者(), psService.利用者())(AddressOf psApp.Service.AddUsersReturn, {利}, "")
                    ログ.Add(行 & "追加しました")
                Else
                    sc.RunSub1(Of psService.利用者())(AddressOf psApp.Service.UpdateUsers, {利}, "")
                    ログ.Add(行 & "更新しました")
                End If
            Catch ex As Exception
                エラー数 += 1
                ログ.Add(行 & "エラー：" & ex.Message)
            End Try
        Next
        ' One file per run, named to the second; two uploads within the same second write to the
        ' same file name.
        IO.File.WriteAllLines(Dalrorio.GetPath(DalrorioPath.UserUploadLog) & "\" & Now.ToString("yyyyMMddHHmmss") & ".txt", ログ)
        Return If(エラー数 = 0, "", エラー数 & "件のエラーがありました。アップロードログを確認してください。")
    End Function
End Class

''' <summary>UserUserUploader が残したアップロードログ（新しい順）を表示する。</summary>
Public Class ps利用者情報アップロードログ
    Inherits Form

    Friend WithEvents lstログ As New ListBox With {.Dock = DockStyle.Left, .Width = 160}
    Friend WithEvents txtログ As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False}

    Public Sub New()
        Text = "アップロードログ"
        Controls.Add(txtログ)
        Controls.Add(lstログ)
        ClientSize = New Size(640, 400)
        StartPosition = FormStartPosition.CenterScreen
        ' The names are yyyyMMddHHmmss timestamps, so sorting them descending as strings puts the
        ' newest first, e.g. 20240102… before 20231231….
        lstログ.Items.AddRange(IO.Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.UserUploadLog), "*.txt").
            Select(Function(x) IO.Path.GetFileNameWithoutExtension(x)).OrderByDescending(Function(x) x).ToArray)
    End Sub

    Private Sub lstログ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstログ.SelectedIndexChanged
        ' The file is read again on every selection change, so the text always matches the file on
        ' disk.
        txtログ.Text = IO.File.ReadAllText(Dalrorio.GetPath(DalrorioPath.UserUploadLog) & "\" & lstログ.SelectedItem & ".txt")
    End Sub
End Class
