Imports IxleTia.psService

''' <summary>
''' Takes a coupon number and the school contact's details, validates them, and then uses
''' ServiceClientRun to fetch the coupon, mark it used, and create a school, a course, an
''' administrator, a course-administrator link and one user. These are created in that order, and
''' each later record takes its IDs from the records returned by the earlier calls. It then emails
''' the contact a summary built from those returned records. On success it runs an admin action with
''' the new school ID and closes with DialogResult OK, or with Cancel if that action throws.
''' </summary>
Public Class psご利用申し込み

    Private Sub psStメニュー_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {txtクーポンID, txtスクール名, txt担当者名, txtメールアドレス, txtメールアドレス確認用}, False)
        ' The coupon field gets focus first because it is the first field checked on OK.
        txtクーポンID.Focus()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        ' The checks run in order, and the first failure shows its message and leaves the handler.
        ' DialogResult stays unset, so the form remains open for correction.
        If txtクーポンID.Text = "" Then MsgBox("クーポンNOを入力してください") : Exit Sub
        ' Only the length is checked, so any 10 characters pass this test.
        If txtクーポンID.Text.Length <> 10 Then MsgBox("クーポンNOは10桁です") : Exit Sub
        If txtスクール名.Text = "" Then MsgBox("スクール名を入力してください") : Exit Sub
        If txt担当者名.Text = "" Then MsgBox("担当者名を入力してください") : Exit Sub
        If txtメールアドレス.Text = "" Then MsgBox("メールアドレスを入力してください") : Exit Sub
        If txtメールアドレス確認用.Text = "" Then MsgBox("メールアドレス（確認用）を入力してください") : Exit Sub
        If txtメールアドレス.Text <> txtメールアドレス確認用.Text Then MsgBox("メールアドレスとメールアドレス（確認用）が異なります") : Exit Sub

        Dim Coupon As CouponData
        Dim スクールID As String = ""

        'クーポン登録
        Dim sc As New ServiceClientRun
        Do
            Try
                Dim coupons = sc.RunFunc1(Of String(), CouponData())(AddressOf psApp.Service.GetCouponsByID, New String() {txtクーポンID.Text}, "クーポン情報をダウンロードしています")
                ' Both zero matches and more than one match are rejected, so a coupon is accepted
                ' only when exactly one record is found.
                If coupons.Length <> 1 Then
                    MsgBox("このクーポンNOはご利用いただけません")
                    Exit Sub
                End If

                Coupon = coupons(0)
                If Coupon.利用済 Then
                    MsgBox("このクーポンは既に利用済です")
                    Exit Sub
                End If

                ' The coupon is marked used and sent back to the service before any school is
                ' created.
                Coupon.利用済 = True
                Coupon.利用日 = DateTime.Now.ToUniversalTime
                Coupon.スクール名 = txtスクール名.Text
                Coupon.担当者名 = txt担当者名.Text
                Coupon.メールアドレス = txtメールアドレス.Text
                sc.RunSub1(Of CouponData())(AddressOf psApp.Service.UpdateCoupon, New CouponData() {Coupon}, "クーポン情報を更新しています")

                Dim max_id As Integer = sc.RunFunc(Of Integer)(AddressOf psApp.Service.GetMaxSchoolID, "スクール情報をダウンロードしています")
                Dim sc1 As New psService.スクール
                ' The server's current maximum school ID is the input for building the new
                ' school's ID.
                sc1.スクールID = 新規ID取得(max_id)
                sc1.スクール名 = txtスクール名.Text
                sc1.メイン運用者名 = txt担当者名.Text
                sc1.メイン運用者パスワード = CommonCode.パスワード生成(8)
                sc1.登録日 = DateTime.UtcNow
                sc1.契約開始日 = DateTime.Today.ToUniversalTime
                ' The end date is today's local midnight in UTC plus the coupon's day count; for
                ' example, 30 days from the first of a month gives the 31st.
                sc1.契約終了日 = DateAdd(DateInterval.DayOfYear, Coupon.契約日数, DateTime.Today.ToUniversalTime)
                sc1.利用禁止 = False
                sc1.利用者登録区分 = Coupon.利用者登録区分
                sc1.ログインIDをメールアドレス1の既定値にする = False
                sc1.ドメイン名 = ""
                sc1.個人情報を登録しない = False
                sc1.運用区分 = 0
                sc1.利用者本人がパスワードを設定する = True
                sc1.管理者本人がパスワードを設定する = True
                sc1.購入チェック = False
                sc1.購入チェック製品 = ""
                sc1.スクール科目 = Coupon.スクール科目
                ' The record returned by the service is kept because its スクールID, not sc1's, keys
                ' every later record and the email.
                Dim Result1 = sc.RunFunc1(Of psService.スクール, psService.スクール)(AddressOf psApp.Service.AddSchool, sc1, "スクールを登録しています")

                スクールID = Result1.スクールID

                Dim Course As New psService.コース
                Course.スクールID = Result1.スクールID
                Course.コース名 = コース名
                Course.メールサポート有効 = False
                Course.一度ナレローを使ってみませんかメール = True
                Course.ナレローを使っていますかメール = True
                Course.お久しぶりですメール = True
                Course.習熟度Cの問題が無くなりましたメール = True
                Course.すべての問題の習熟度がAになりましたメール = True
                Course.管理者にもメールを送信する = True
                Course.定期メール曜日 = True
                Course.定期メール曜日値 = 1
                Course.定期メール毎日 = False
                Course.定期メール日付 = False
                Course.定期メール日付値 = ""
                Course.定期メール月初 = False
                Course.定期メール月末 = False
                Course.未利用日数 = 7
                Course.登録日 = DateTime.UtcNow
                Course.コース科目 = Coupon.スクール科目
                Course.psTestUnlocks = ""
                Dim Result2 = sc.RunFunc1(Of psService.コース, psService.コース)(AddressOf psApp.Service.AddCourseReturn, Course, "コースを登録しています")

                Dim Administrator As New psService.管理者
                Administrator.スクールID = Result1.スクールID
                Administrator.登録日 = DateTime.UtcNow
                Administrator.管理者ログインID = 管理者ログインID
                Administrator.管理者名 = txt担当者名.Text & "（管理者）"
                Administrator.管理者区分 = 0
                If sc1.管理者本人がパスワードを設定する = True Then
                    Administrator.管理者パスワード = ""
                Else
                    Administrator.管理者パスワード = CommonCode.パスワード生成(8)
                End If
                Administrator.管理者メールアドレス1 = ""
                Administrator.管理者メールアドレス2 = ""
                Dim Result3 = sc.RunFunc1(Of psService.管理者, psService.管理者)(AddressOf psApp.Service.AddAdministratorReturn, Administrator, "管理者を登録しています")

                Dim AdministratorCourse As New psService.コース管理者
                AdministratorCourse.コースID = Result2.コースID
                AdministratorCourse.管理者ID = Result3.管理者ID
                ' This links the new administrator to the new course, using the IDs that the two
                ' earlier calls returned.
                Dim Result4 = sc.RunFunc1(Of psService.コース管理者, psService.コース管理者)(AddressOf psApp.Service.AddCourseAdministratorReturn, AdministratorCourse, "コース管理者を登録しています")

                Dim User As New psService.利用者
                User.利用者ログインID = 利用者ログインID
                User.スクールID = Result1.スクールID
                User.登録日 = DateTime.UtcNow
                If sc1.利用者本人がパスワードを設定する = True Then
                    User.利用者パスワード = ""
                Else
                    User.利用者パスワード = CommonCode.パスワード生成(8)
                End If
                User.利用者名 = txt担当者名.Text & "（利用者）"
                User.利用者メールアドレス1 = ""
                User.利用者メールアドレス2 = ""
                User.学部名 = ""
                User.メールサポート無効 = False
                User.ショートカットキー有効 = False
                User.ショートカットキー = ""
                User.購入チェック済製品 = ""
                User.購入チェック = sc1.購入チェック
                User.購入チェック製品 = sc1.購入チェック製品
                User.コースID = Result2.コースID
                ' The user is sent as a one-element array, and the email reads the first returned
                ' element.
                Dim Result = sc.RunFunc1(Of psService.利用者(), psService.利用者())(AddressOf psApp.Service.AddUsersReturn, New psService.利用者() {User}, "利用者を登録しています")

                ' The body reads from the returned records rather than from the form's inputs, so
                ' it shows what the service stored, including the operator password.
                Dim Body As String
                Body = "ナレロープレミアムシステムご利用を申込みいただき誠にありがとうございます。" & vbCrLf
                Body &= "次の通り登録しましたのでお知らせいたします。" & vbCrLf & vbCrLf
                Body &= "[スクール情報]" & vbCrLf
                Body &= "スクールID：" & Result1.スクールID & vbCrLf
                Body &= "スクール名：" & Result1.スクール名 & vbCrLf
                Body &= "メイン運用者名：" & Result1.メイン運用者名 & vbCrLf
                Body &= "メイン運用者パスワード：" & Result1.メイン運用者パスワード & vbCrLf & vbCrLf
                Body &= "次の管理者（指導する教職員）と利用者（学習する学生）を登録しました。" & vbCrLf
                Body &= "※[運用ツール]で管理者や利用者を新規登録、削除、更新することができます。詳しくは[運用者マニュアル]をご覧ください。" & vbCrLf
                Body &= "http://docs.example/manual/OperatorManual.pdf" & vbCrLf & vbCrLf
                Body &= "[管理者情報]" & vbCrLf
                Body &= "管理者ログインID：" & Result3.管理者ログインID & vbCrLf
                Body &= "管理者名：" & Result3.管理者名 & vbCrLf
                Select Case Result3.管理者区分
                    Case 0
                        Body &= "管理者区分：管理者（運用権限あり）" & vbCrLf
                    Case 1
                        Body &= "管理者区分：管理者（運用権限なし）" & vbCrLf
                    Case 2
                        Body &= "管理者区分：アシスタント" & vbCrLf
                    Case Else
                        Body &= "管理者区分：" & vbCrLf
                End Select
                Body &= vbCrLf
                Body &= "※管理者について詳しくは[管理者マニュアル]をご覧ください。" & vbCrLf
                Body &= "http://docs.example/manual/AdministratorManual.pdf" & vbCrLf & vbCrLf
                Body &= "[利用者情報]" & vbCrLf
                Body &= "利用者ログインID：" & Result(0).利用者ログインID & vbCrLf
                Body &= "利用者名：" & Result(0).利用者名 & vbCrLf & vbCrLf
                Body &= "※利用者について詳しくは[プレミアムシステム設定ガイド（利用者用）]をご覧ください。" & vbCrLf
                Body &= "http://docs.example/manual/UserManual.pdf" & vbCrLf & vbCrLf
                Body &= "お問い合わせは、当社ホームページからお願いいたします。" & vbCrLf
                Body &= "http://www.company.example"

                Dim emailInfo As New InfomationOfMail
                emailInfo.To_ = New String() {txtメールアドレス.Text}
                emailInfo.Bcc = New String() {"staff1@company.example", "staff2@company.example"}
                emailInfo.Subject = "ナレロープレミアムシステムご利用申し込みありがとうございます"
                emailInfo.Body = Body

                sc.RunSub4(Of InfomationOfMail, Boolean, Boolean, String)(AddressOf psApp.Service.SendMailWithDotNet, emailInfo, True, True, "", "メールを送信しています")

                MsgBox("登録情報をメールで送信しました")

            Catch ex As ServiceClientRunException
                ' Restarts the whole sequence, beginning again with the coupon fetch; only
                ' ServiceClientRunException is retried, and every other exception propagates.
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try

            ' This line is reached only after every call and the email have succeeded.
            Exit Do
        Loop


        Try
            ' VB turns the Booleans into "True" and "False", so for school 11006007 the text is
            ' "psInitialSettings3 True,11006007,False,False,False".
            Dalrorio.AdminActionManager.AdminAction実行("psInitialSettings3 " & True & "," & スクールID & "," & False & "," & False & "," & False)
            DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            DialogResult = Windows.Forms.DialogResult.Cancel
        End Try

    End Sub

    ''' <summary>
    ''' Builds "11", then the next sequence number padded to at least three digits, then a
    ''' three-digit random suffix. For example, maxID 5 with random 7 gives "11006007", and maxID 0
    ''' gives "11001" plus the suffix. A value of 1000 or more widens the ID beyond eight
    ''' characters.
    ''' </summary>
    Private Function 新規ID取得(maxID As Integer) As String
        If maxID = 0 Then
            Return "11001" & Format(CommonCode.乱整数(0, 999), "000")
        Else
            Return "11" & Format(maxID + 1, "000") & Format(CommonCode.乱整数(0, 999), "000")
        End If
    End Function

    ''' <summary>
    ''' These fixed values are given to every school that is created, so each school gets a course
    ''' with this name and the logins "admin" and "user".
    ''' </summary>
    Private Const コース名 = "コンピュータリテラシー講座"
    Private Const 管理者ログインID = "admin"
    Private Const 利用者ログインID = "user"

    Private Sub psログイン_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only Shift alone moves focus backward; plain Enter, or Enter with any other modifier
            ' combination, moves forward.
            Dim forward = Not (e.Modifiers = Keys.Shift)
            SelectNextControl(Me.ActiveControl, forward, True, True, True)
            ' Marking the key handled stops Enter from also acting as a default-button press or
            ' newline.
            e.Handled = True
        End If
    End Sub

    Private Sub btnキャンセル_Click(sender As System.Object, e As System.EventArgs) Handles btnキャンセル.Click
        ' Closing with Cancel here sends nothing to the service.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
