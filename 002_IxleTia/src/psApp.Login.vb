' psApp.Login: the premium login StartUp runs (画面遷移区分.ログイン). Returns "True" (logged in; ログイン区分
' says as whom), "SelectCource" (an administrator of several courses), "False" (cancelled or refused)
' or "Restart" (the school ID was just registered).
Partial Public Class psApp

    ''' <summary>The school ID registered for this PC: RegisterSchoolID.ini, per-user registry or psInitialSettings.</summary>
    Private Shared ReadOnly Property 登録スクールID As String
        Get
            If Dalrorio.スクールIDを登録する Then Return Dalrorio.スクールIDを登録する_スクールID.Trim
            If Dalrorio.仮想デスクトップ有効 AndAlso Dalrorio.スクールIDを個別に登録する Then
                Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "psスクールID", "")
            End If
            Return Dalrorio.AdminActionManager.AdminAction読み込み("psスクールID", "")
        End Get
    End Property

    Public Shared Function Login() As String
        Dim スクールID = 登録スクールID
        If スクールID = "" Then
            Return If(New psスクールID入力().ShowDialog = DialogResult.OK, "Restart", "False")
        End If

        Dim sc As New ServiceClientRun
        Dim スクール0 As psService.スクール = Nothing
        Dim コースc0 As psService.コース() = Nothing
        Do
            Try
                スクール0 = sc.RunFunc1(Of String, psService.スクール)(AddressOf Service.GetSchool, スクールID, "")
                If スクール0 IsNot Nothing Then コースc0 = sc.RunFunc1(Of String, psService.コース())(AddressOf Service.GetCoursesBySchoolID, スクールID, "")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        If スクール0 Is Nothing Then MsgBox(GetResourceString("r161121103324225", "IxleTia.LocalizeResourceString")) : Return "False"
        スクール = スクール0
        If Not スクール_契約期間内かどうか() Then MsgBox(GetResourceString("r161121103423782", "IxleTia.LocalizeResourceString")) : Return "False"
        If スクール.利用禁止 Then MsgBox(GetResourceString("r161121103439771", "IxleTia.LocalizeResourceString")) : Return "False"
        コースc = コースc0

        Do
            Dim dlg As New psログイン(スクール.スクール名)
            If dlg.ShowDialog <> DialogResult.OK Then Return "False"
            Dim 結果 = ログイン照合(dlg.txtログインID.Text, dlg.txtパスワード.Text)
            If 結果 <> "" Then Return 結果
            MsgBox("ログインIDまたはパスワードが違います")
        Loop
    End Function

    ''' <summary>Password as stored: MD5 when the school keeps no personal data (as psパスワード設定 stores it).</summary>
    Private Shared Function 保存形式(ByVal パスワード As String) As String
        Return If(スクール.個人情報を登録しない.GetValueOrDefault AndAlso パスワード <> "", MD5暗号化(パスワード), パスワード)
    End Function

    ''' <summary>
    ''' "administrator" is the school's main operator; other IDs are looked up as administrator, then
    ''' as user. Returns "" when the ID or password does not match. An account without a password
    ''' logs in with an empty one and must set it first (psパスワード設定).
    ''' </summary>
    Private Shared Function ログイン照合(ByVal ログインID As String, ByVal パスワード As String) As String
        Dim sc As New ServiceClientRun
        Dim 保存パスワード As String
        If ログインID = "administrator" Then
            保存パスワード = NothingToAnyValue(Of String)(スクール.メイン運用者パスワード, "")
            If 保存形式(パスワード) <> 保存パスワード Then Return ""
            ログイン区分 = ログイン区分.メイン運用者
        Else
            Dim 管理者ID As Integer? = Nothing
            Dim 利用者c As psService.利用者() = Nothing
            Dim 管理者0 As psService.管理者 = Nothing
            Dim コース管理者c0 As psService.コース管理者() = Nothing
            Do
                Try
                    管理者ID = sc.RunFunc2(Of String, String, Integer?)(AddressOf Service.GetAdminIDByLoginID, スクール.スクールID, ログインID, "")
                    If 管理者ID IsNot Nothing Then
                        管理者0 = sc.RunFunc1(Of Integer, psService.管理者)(AddressOf Service.GetAdministratorByAdminID, 管理者ID.Value, "")
                        コース管理者c0 = sc.RunFunc1(Of String, psService.コース管理者())(AddressOf Service.GetCourseAdministratorsBySchoolID, スクール.スクールID, "")
                    Else
                        利用者c = sc.RunFunc2(Of String, String(), psService.利用者())(AddressOf Service.GetUsersByLoginID, スクール.スクールID, {ログインID}, "")
                    End If
                Catch ex As ServiceClientRunException
                    Continue Do
                End Try
                Exit Do
            Loop
            If 管理者0 IsNot Nothing Then
                保存パスワード = NothingToAnyValue(Of String)(管理者0.管理者パスワード, "")
                If 保存形式(パスワード) <> 保存パスワード Then Return ""
                管理者 = 管理者0
                ログイン区分 = ログイン区分.管理者
                コース管理者c = If(コース管理者c0, {}).Where(Function(x) x.管理者ID = 管理者0.管理者ID).ToArray
            ElseIf 利用者c IsNot Nothing AndAlso 利用者c.Length <> 0 Then
                保存パスワード = NothingToAnyValue(Of String)(利用者c(0).利用者パスワード, "")
                If 保存形式(パスワード) <> 保存パスワード Then Return ""
                利用者 = 利用者c(0)
                ログイン区分 = ログイン区分.利用者
            Else
                Return ""
            End If
        End If

        If 保存パスワード = "" AndAlso New psパスワード設定().ShowDialog <> DialogResult.OK Then Return "False"
        ' The premium system (learning sync, consent, study plan) is the learner's; administrators and the
        ' main operator work with it off, as StartUp sets it when an administrator returns from a user login.
        プレミアムシステム有効 = ログイン区分 = ログイン区分.利用者
        アクセスログイン(ログインID)

        Select Case ログイン区分
            Case ログイン区分.利用者
                If New 非同期処理(非同期処理.非同期処理タイプ.psApp_初期設定Async_ログイン).ShowDialog <> DialogResult.OK Then Return "False"
            Case ログイン区分.管理者
                If コース管理者c.Length > 1 Then Return "SelectCource"
                If コース管理者c.Length = 1 Then コース = コースc?.FirstOrDefault(Function(x) x.コースID = コース管理者c(0).コースID)
        End Select
        Return "True"
    End Function

    ''' <summary>
    ''' Opens the session on the server that StartUp's アクセスログアウト ends when the program closes (the
    ''' server keeps a login log of it).
    ''' </summary>
    Private Shared Sub アクセスログイン(ByVal ログインID As String)
        Dim a As New psService.アクセス With {.スクールID = スクール.スクールID, .ログインID = ログインID, .ログイン区分 = ログイン区分.ToString,
            .ProgramVersion = Dalrorio.ProgramVersion,
            .ログイン名 = If(ログイン区分 = ログイン区分.利用者, 利用者?.利用者名, If(ログイン区分 = ログイン区分.管理者, 管理者?.管理者名, スクール.メイン運用者名))}
        Dim sc As New ServiceClientRun
        Do
            Try
                アクセス = sc.RunFunc1(Of psService.アクセス, psService.アクセス)(AddressOf Service.アクセスログイン, a, "")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
    End Sub

End Class

''' <summary>The premium login dialog: login ID and password for the school shown in the title.</summary>
Public Class psログイン
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtログインID As New TextBox With {.Location = New Point(100, 16), .Width = 180}
    Friend WithEvents txtパスワード As New TextBox With {.Location = New Point(100, 48), .Width = 180, .UseSystemPasswordChar = True}
    Friend WithEvents btnOK As New Button With {.Text = "ログイン", .DialogResult = DialogResult.OK, .Location = New Point(124, 84)}
    Friend WithEvents btnキャンセル As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(205, 84)}

    Public Sub New(ByVal スクール名 As String)
        Text = "ログイン - " & スクール名
        Controls.AddRange({New Label With {.Text = "ログインID", .Location = New Point(12, 19), .AutoSize = True},
                           New Label With {.Text = "パスワード", .Location = New Point(12, 51), .AutoSize = True},
                           txtログインID, txtパスワード, btnOK, btnキャンセル})
        ClientSize = New Size(296, 120)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        AcceptButton = btnOK
        CancelButton = btnキャンセル
    End Sub

End Class
