' Runs the application's start-up and then drives its screens. It first does pre-checks: internet
' access when revocation is on, a single-instance check, the saved culture and the automatic
' update. It then reads an optional first argument, either an upload-only mode or an encrypted
' direct link to questions, and picks the first screen. A loop shows one modal form per pass and
' sets 画面遷移区分 from that form's result until it reaches ナレロー終了. The two helper functions show the
' privacy consent and the survey only when no stored record can be downloaded. The Finally block
' logs out non-staff sessions, calls Dalrorio.Finish and shows the taskbar again.
Imports System.IO
Imports System.ServiceModel
Imports Microsoft.VisualBasic.ApplicationServices

Module StartUp

    Sub Main(ByVal CmdArgs() As String)

        ' Declared outside the Try, so it lives for the whole loop. It is passed to each new start
        ' menu and set True after the first subject is chosen, so later start menus get True. A
        ' recursive Main call starts again with its own False.
        Dim 科目初期設定完了 As Boolean
        Try

            ' Must come before every other Dalrorio member is read. Because it sits inside the
            ' Try, a failure here still reaches the Catch blocks and the Finally.
            Dalrorio.Create()

            ' When users can have their authorisation revoked, an offline start is refused before
            ' anything else runs.
            If Dalrorio.ユーザーによる認証取消有効 AndAlso Not Dalrorio.インターネットに接続されているか Then
                MsgBox("インターネットに接続してください")
                Return
            End If

            ' The current process is included in the count, so a value above 1 means another
            ' process with the same name is running. The check is skipped when it is disabled or
            ' when virtual desktops are enabled.
            If Not Dalrorio.ナレロー二重起動チェックを無効にする AndAlso Not Dalrorio.仮想デスクトップ有効 AndAlso Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length > 1 Then
                MsgBox("すでにナレローが起動しています。", MsgBoxStyle.SystemModal Or MsgBoxStyle.Information, "すでにナレローが起動しています")
                Return
            End If

            Dim argument As String = ""
            ' Only the first command-line argument is read; any others are ignored.
            If CmdArgs.Length > 0 Then argument = CmdArgs(0)

            ' "Not Found" is the default returned when the value is missing. Both that default and
            ' an empty value leave the culture unchanged.
            Dim cultureInfoTag As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "CultureInfo", "Not Found")
            If cultureInfoTag <> "Not Found" AndAlso cultureInfoTag <> "" Then
                Dalrorio.カルチャを設定(cultureInfoTag)
            End If

            ' Upload-only runs return here, before the update check and before any screen, though
            ' the Finally block still runs.
            If argument = "UserUpload" Then
                UserUserUploader.アップロード()
                Return
            End If

            ' Subjects are bound before either update routine is given the deployment. A True
            ' result from either routine ends Main; False carries on with a normal start.
            If Dalrorio.自動アップデート区分 <> 自動アップデート区分.無効 AndAlso Dalrorio.インターネットに接続されているか Then
                Dalrorio.科目c.バインド()
                Select Case Dalrorio.自動アップデート区分
                    Case 自動アップデート区分.自動
                        If DalrorioCloud.アップデートを実行_自動アップデート(Dalrorio.Deployment) Then
                            Return
                        End If
                    Case 自動アップデート区分.準自動
                        If DalrorioCloud.アップデートを実行_準自動アップデート(Dalrorio.Deployment) Then
                            Return
                        End If
                End Select
            End If

            Dim 画面遷移区分 As 画面遷移区分
            ' Set while the question screen runs the start-up skill check's exam.
            Dim スタートアップスキルチェック試験 As Boolean

            ' The only argument format acted on here is "narerodirectlink:<payload>". Any other
            ' non-empty argument falls through to the normal first-screen choice.
            If argument <> "" Then
                ' After splitting on ':', only index 1 is used as the payload.
                Dim ArgumentValues = argument.Split(CChar(":"))
                If ArgumentValues(0) = "narerodirectlink" Then
                    Dim keyCodingData As String = ArgumentValues(1)
                    ' The payload is Base64-decoded as UTF-8 and then decrypted. The plain text is
                    ' comma-separated: kind, web site, subject ID, then question IDs joined by
                    ' '-'. For example, "QuestionDirectOpen,site,12,101-102" gives subject 12 and
                    ' the IDs "101" and "102".
                    Dim rawString = CommonCode.Base64デコード(keyCodingData, "UTF-8")
                    Dim str1 = CommonCode.DecryptString(rawString, "YOUR_DIRECT_LINK_KEY")
                    Dim values = str1.Split(CChar(","))
                    ' Only QuestionDirectOpen is handled. Any other kind ends Main with no screen
                    ' shown.
                    Select Case values(0)
                        Case "QuestionDirectOpen"
                            Dalrorio.ダイレクト問題表示 = True
                            Dim Webサイト = values(1)

                            Dim 科目ID = values(2)
                            Dim 問題IDs = values(3).Split(CChar("-"))
                            ' The master is looked up before binding only so the message below can
                            ' show the subject name. When the master has no row, the raw ID is
                            ' shown instead.
                            Dim 科目 = Dalrorio.科目マスターc.FindBy科目ID(科目ID)
                            ' The subject and its XML data are bound before 科目c is searched, so
                            ' the lookup below checks whether the subject is installed.
                            Dalrorio.科目バインド(科目ID)
                            Dalrorio.XML関連バインド()

                            Dim 科目Row = Dalrorio.科目c.FindBy科目ID(科目ID)
                            If 科目Row Is Nothing Then
                                MsgBox("次の科目がインストールされていないため利用できません：" & vbCrLf & If(科目 Is Nothing, 科目ID, 科目.科目名))
                                Return
                            End If

                            ' Both collections are pointed at the same subject, and later code
                            ' reads its current subject from each of them.
                            Dalrorio.科目c.SetCurrent(科目ID)
                            Dalrorio.科目マスターc.SetCurrent(科目ID)

                            ' A nonzero count converts to True, so any subject not yet
                            ' authenticated opens the activation welcome with its "do not show"
                            ' box hidden. On OK, Main runs again from the start with the same
                            ' arguments, and this call then returns.
                            If Dalrorio.科目マスターc.未認証済科目数 Then
                                Dim form = New ActivateFormWelcome
                                form.ck表示しない.Visible = False

                                If form.ShowDialog() = DialogResult.OK Then
                                    Main(CmdArgs)
                                    Return
                                End If
                                Return
                            End If

                            Dim 問題IDList = New List(Of Integer)
                            ' Every ID must exist in 問題ALLc. The first missing one shows a message
                            ' and ends Main before anything is logged or built. The ID strings are
                            ' converted implicitly to Integer when added.
                            For Each 問題ID In 問題IDs
                                If Dalrorio.問題ALLc.FindBy問題ID(問題ID) Is Nothing Then
                                    MsgBox("この問題は存在しません")
                                    Return
                                Else
                                    問題IDList.Add(問題ID)
                                End If
                            Next

                            ' The log keeps the raw hyphen-joined ID string rather than the parsed
                            ' list.
                            Dim data = New psService.ダイレクトリンクログ With {.ダイレクトリンク区分 = "QuestionDirectOpen",
                                                                               .日時 = Now,
                                                                               .ウェブサイト = Webサイト,
                                                                               .科目ID = 科目ID,
                                                                               .問題ID = values(3),
                                                                               .備考 = ""}
                            Dim runner = New ServiceClientRun
                            ' A ServiceClientRunException is swallowed, so the loop retries the
                            ' upload. A successful call leaves the loop, and any other exception
                            ' is rethrown to the outer Catch.
                            While True
                                Try
                                    runner.RunFunc1(Of psService.ダイレクトリンクログ, psService.ダイレクトリンクログ)(AddressOf psApp.Service.Addダイレクトリンクログ, data, "アップロードしています")
                                    Exit While
                                Catch ex As ServiceClientRunException
                                Catch ex As Exception
                                    Throw ex
                                End Try
                            End While

                            ' The question set for direct display is built only after the link use
                            ' has been logged.
                            Dalrorio.科目.問題c.Build_ダイレクト問題表示(問題IDList.ToArray)

                            ' Leaves the Select on the link kind; the first screen is then chosen
                            ' below.
                            Exit Select
                        Case Else
                            Return
                    End Select
                End If
            End If

            ' Sets the first screen in priority order: a direct link, then staff login, then
            ' automatic user registration, then premium login. If none applies, the application
            ' runs standalone.
            If Dalrorio.ダイレクト問題表示 Then
                画面遷移区分 = 画面遷移区分.問題
            ElseIf psApp.スタッフログイン Then
                画面遷移区分 = 画面遷移区分.スタッフログイン
            ElseIf Dalrorio.利用者自動登録Manager.利用者自動登録有効 Then
                画面遷移区分 = 画面遷移区分.利用者自動登録ログイン
            ElseIf psApp.プレミアムシステム有効_初期値 Then
                画面遷移区分 = 画面遷移区分.ログイン
            Else
                ' Standalone mode: not logged in and with the premium system turned off before the
                ' not-logged-in setup runs.
                psApp.ログイン区分 = ログイン区分.未ログイン
                psApp.プレミアムシステム有効 = False
                psApp.初期設定_未ログイン()

                ' The skill-check welcome is offered only when the start-up skill check is enabled
                ' and not suppressed. Every other path lands on the start menu.
                If Dalrorio.スタートアップスキルチェック有効 AndAlso Not Dalrorio.スタートアップスキルチェック表示しない Then
                    Dim dlg = New スタートアップスキルチェックへようこそ
                    If dlg.ShowDialog = DialogResult.Yes Then
                        ' Nothing is bound yet at this point of a start (the start menu binds the subjects): the
                        ' skill check's subject is bound first, as for a direct link.
                        Dalrorio.科目バインド(Dalrorio.スタートアップスキルチェック科目ID)
                        Dalrorio.XML関連バインド()
                        Dim 科目 = Dalrorio.科目マスターc.FindBy科目ID(Dalrorio.スタートアップスキルチェック科目ID)
                        ' When the bound subject's master row has the クラウド_インターネット未接続 flag set,
                        ' the exam is not started and the start menu opens instead.
                        If 科目.科目.クラウド_インターネット未接続 Then
                            MsgBox(CommonCode.GetResourceString("r180216112056582", "IxleTia.LocalizeResourceString"))
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        ElseIf 科目.動作環境適合区分 = 動作環境適合区分.Office未インストール Then
                            MsgBox("Officeがインストールされていないためスキルチェックを実施できません")
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        Else
                            ' Does the subject setup that the start menu would otherwise do after
                            ' a selection, so the exam screens find the subject ready.
                            Dalrorio.科目初期設定(Dalrorio.スタートアップスキルチェック科目ID)
                            画面遷移区分 = 画面遷移区分.試験開始_スタートアップスキルチェック
                        End If
                    Else
                        画面遷移区分 = 画面遷移区分.スタートメニュー
                    End If
                Else
                    画面遷移区分 = 画面遷移区分.スタートメニュー
                End If
            End If

            ' Each pass shows one screen and sets the next one. A case that leaves 画面遷移区分
            ' unchanged shows the same screen again on the next pass. Exit Do is used where a
            ' login outcome is not recognised.
            Do Until 画面遷移区分 = 画面遷移区分.ナレロー終了



                Select Case 画面遷移区分

                    Case 画面遷移区分.スタッフログイン

                        ' Offline staff login can fall back to standalone mode. Declining ends
                        ' Main.
                        If Not CommonCode.インターネットに接続されているか() Then

                            If MsgBox("インターネットに接続されていないためプレミアムシステムを起動できません。" & vbCrLf & _
                                "スタンドアロンで開きますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                psApp.ログイン区分 = ログイン区分.未ログイン
                                psApp.プレミアムシステム有効 = False
                                画面遷移区分 = 画面遷移区分.スタートメニュー
                            Else
                                Return
                            End If
                        Else

                            Dim ダイアログ As New psスタッフログイン
                            Try
                                ' The dialog returns its own result enum. OK routes by the login
                                ' kind that the dialog stored in psApp.
                                Select Case ダイアログ.ShowDialog
                                    Case psスタッフログイン.DialogResult区分.OK

                                        Select Case psApp.ログイン区分
                                            Case ログイン区分.管理者
                                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                            Case ログイン区分.メイン運用者
                                                画面遷移区分 = 画面遷移区分.運用ツール
                                            Case ログイン区分.利用者
                                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                            Case ログイン区分.未ログイン
                                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                            Case Else
                                                画面遷移区分 = 画面遷移区分.ナレロー終了
                                                Exit Do
                                        End Select
                                    Case psスタッフログイン.DialogResult区分.コース選択
                                        画面遷移区分 = 画面遷移区分.コース選択
                                    Case psスタッフログイン.DialogResult区分.SimpleLogin
                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                    ' No assignment here, so 画面遷移区分 stays スタッフログイン and the login
                                    ' dialog opens again.
                                    Case psスタッフログイン.DialogResult区分.SimpleLoginTool

                                    Case psスタッフログイン.DialogResult区分.Lanvitro
                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                    Case Else
                                        画面遷移区分 = 画面遷移区分.ナレロー終了
                                        Exit Do
                                End Select
                            Catch ex As System.Reflection.TargetInvocationException
                                ' For a TargetInvocationException the inner exception's message is
                                ' shown as well, because the outer message alone rarely names the
                                ' cause.
                                MsgBox(ex.Message & vbCrLf & ex.InnerException.Message & vbCrLf & ex.StackTrace)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                            ' Consent is checked after every staff login pass. Refusing it ends
                            ' the loop even when a next screen was already set.
                            If Dalrorio.個人情報同意を行う Then
                                If Not 個人情報同意処理() Then 画面遷移区分 = 画面遷移区分.ナレロー終了
                            End If

                        End If

                    Case 画面遷移区分.ログイン

                        'ログイン画面を表示しログイン操作を行う。
                        'ログインしなかった場合は終了

                        If Not CommonCode.インターネットに接続されているか() Then
                            MsgBox(CommonCode.GetResourceString("r161119094251350", "IxleTia.LocalizeResourceString"))
                            Return
                        End If
                        ' A PC clock outside the allowed range ends Main at once.
                        If Not psApp.PC時刻が許容誤差範囲内か() Then Return

                        ' Login reports its outcome as a string. Any value other than the four
                        ' handled ones leaves the state on ログイン, so the login screen is shown
                        ' again.
                        Select Case psApp.Login()

                            Case "True"

                                Select Case psApp.ログイン区分
                                    Case ログイン区分.管理者
                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                    Case ログイン区分.メイン運用者
                                        画面遷移区分 = 画面遷移区分.運用ツール
                                    Case ログイン区分.利用者
                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                    Case ログイン区分.未ログイン
                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                    Case Else
                                        画面遷移区分 = 画面遷移区分.ナレロー終了
                                        Exit Do
                                End Select

                            Case "SelectCource"
                                画面遷移区分 = 画面遷移区分.コース選択

                            Case "False"

                                画面遷移区分 = 画面遷移区分.ナレロー終了
                                Exit Do

                            Case "Restart"
                                ' The application restarts, and the Return lets the Finally block
                                ' log out and call Finish in this process.
                                Application.Restart()

                                画面遷移区分 = 画面遷移区分.ナレロー終了
                                Return

                            Case Else
                        End Select

                        If Dalrorio.個人情報同意を行う Then
                            If Not 個人情報同意処理() Then 画面遷移区分 = 画面遷移区分.ナレロー終了
                        End If

                    Case 画面遷移区分.利用者自動登録ログイン

                        ' An empty message means the automatic registration login succeeded; any
                        ' text is shown and ends the loop.
                        Dim msg = Dalrorio.利用者自動登録Manager.ログイン()
                        If msg = "" Then
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        Else
                            MsgBox(msg)
                            画面遷移区分 = 画面遷移区分.ナレロー終了
                        End If

                    Case 画面遷移区分.スタートメニュー


                        Dim StartMenu As New frm_スタートメニュー(科目初期設定完了)

                        Select Case StartMenu.ShowDialog()

                            Case frm_スタートメニュー.DialogResult区分.OK

                                科目初期設定完了 = True

                                ' The first selected item's text is the key that 科目初期設定 uses to
                                ' set up the subject.
                                Dim selectedラベル As String = StartMenu.myListView.SelectedItems(0).Text
                                Dalrorio.科目初期設定(selectedラベル)

                                ' Subjects marked as exams go to the exam start screen; all others
                                ' go to the main menu.
                                If Not Dalrorio.科目マスター.試験 Then
                                    画面遷移区分 = 画面遷移区分.メインメニュー
                                Else
                                    画面遷移区分 = 画面遷移区分.試験開始
                                End If

                            Case frm_スタートメニュー.DialogResult区分.ナレロー再起動

                                ' No Return follows here: the state is set to ナレロー終了, so the loop
                                ' ends and the Finally block runs.
                                Application.Restart()

                                画面遷移区分 = 画面遷移区分.ナレロー終了

                            Case frm_スタートメニュー.DialogResult区分.管理ツール
                                画面遷移区分 = 画面遷移区分.管理ツール

                            Case frm_スタートメニュー.DialogResult区分.運用ツール
                                画面遷移区分 = 画面遷移区分.運用ツール

                            Case frm_スタートメニュー.DialogResult区分.ナレロー終了
                                画面遷移区分 = 画面遷移区分.ナレロー終了

                            Case Else
                                ' The admin-as-user flag is cleared when it is used, so it
                                ' reroutes only once.
                                If psApp.管理者が利用者としてログイン Then

                                    psApp.管理者が利用者としてログイン = False
                                    画面遷移区分 = 画面遷移区分.管理者が利用者としてログイン
                                Else

                                    ' In staff mode, an administrator with more than one course
                                    ' goes to course selection and everyone else goes back to
                                    ' staff login. Outside staff mode the same administrator goes
                                    ' to course selection, and everyone else ends the loop.
                                    If psApp.スタッフログイン Then
                                        If psApp.ログイン区分 = ログイン区分.管理者 Then
                                            If psApp.コース管理者c.Length > 1 Then
                                                画面遷移区分 = 画面遷移区分.コース選択
                                            Else
                                                画面遷移区分 = 画面遷移区分.スタッフログイン

                                            End If
                                        Else
                                            画面遷移区分 = 画面遷移区分.スタッフログイン
                                        End If
                                    Else
                                        If psApp.ログイン区分 = ログイン区分.管理者 Then
                                            If psApp.コース管理者c.Length > 1 Then
                                                画面遷移区分 = 画面遷移区分.コース選択
                                            Else
                                                画面遷移区分 = 画面遷移区分.ナレロー終了
                                            End If
                                        Else
                                            画面遷移区分 = 画面遷移区分.ナレロー終了
                                        End If
                                    End If
                                End If

                        End Select


                    Case 画面遷移区分.メインメニュー, 画面遷移区分.メインメニュー_問題より

                        'メインメニューを表示し、ログアウトが選択されない限り返らない
                        '選択された問題集と確認区分に応じた問題をバインド
                        Dim MainMenu As New frm_Index
                        ' Tells the main menu that it was reached from the question screen.
                        If 画面遷移区分 = 画面遷移区分.メインメニュー_問題より Then
                            MainMenu.問題より遷移 = True
                        End If

                        ' OK opens the question screen. Otherwise, CAL subjects show the CAL start
                        ' dialog, and its OK reopens the main menu; everything else goes back to
                        ' the start menu.
                        If MainMenu.ShowDialog = DialogResult.OK Then
                            画面遷移区分 = 画面遷移区分.問題
                        Else

                            If Dalrorio.科目マスター.CAL Then

                                Dim dlg As New frm_CAL開始
                                If dlg.ShowDialog = DialogResult.OK Then
                                    画面遷移区分 = 画面遷移区分.メインメニュー
                                Else
                                    画面遷移区分 = 画面遷移区分.スタートメニュー

                                End If
                            Else

                                画面遷移区分 = 画面遷移区分.スタートメニュー
                            End If
                        End If


                    Case 画面遷移区分.試験開始, 画面遷移区分.試験開始_スタートアップスキルチェック
                        '試験開始

                        If Dalrorio.個人情報同意を行う Then

                            If Not Dalrorio.インターネットに接続されているか Then
                                MsgBox(CommonCode.GetResourceString("r161119094251350", "IxleTia.LocalizeResourceString"))
                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                Exit Select
                            End If

                            If Not 個人情報同意処理() Then
                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                Exit Select
                            End If
                        End If

                        Dim OK = True

                        ' The survey runs only when the CAT manager asks for one and the current
                        ' subject is CAT.
                        If Dalrorio.CATManager.アンケートを行う AndAlso Dalrorio.科目.科目マスター.CAT Then

                            If Not Dalrorio.インターネットに接続されているか Then
                                MsgBox(CommonCode.GetResourceString("r161119094251350", "IxleTia.LocalizeResourceString"))
                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                Exit Select
                            End If

                            ' Premium-system users get their school's survey type and Lanvitro
                            ' users the fixed "Lanvitro" type. Other user kinds skip the survey.
                            Select Case Dalrorio.利用者識別区分

                                Case 利用者識別区分.PremiumSystem

                                    If Not アンケート処理(psApp.スクール.アンケート区分) Then

                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                        OK = False
                                    End If
                                Case 利用者識別区分.Lanvitro

                                    If Not アンケート処理("Lanvitro") Then

                                        画面遷移区分 = 画面遷移区分.スタートメニュー
                                        OK = False
                                    End If
                                Case Else
                            End Select

                        End If

                        ' An Exit Select inside the inner Select above would only leave that inner
                        ' Select, so a failed survey is carried out through OK and this check
                        ' leaves the outer Select.
                        If Not OK Then
                            Exit Select
                        End If

                        If Dalrorio.科目.科目マスター.CAT Then

                            ' A CAT exam cannot start while the user kind is still Unknown.
                            If Dalrorio.利用者識別区分 = 利用者識別区分.Unknown Then
                                MsgBox(CommonCode.GetResourceString("r180129102347605", "IxleTia.LocalizeResourceString"))
                                画面遷移区分 = 画面遷移区分.スタートメニュー
                                Exit Select
                            End If

                        End If

                        Dim 試験開始 As System.Windows.Forms.Form

                        ' Only the start-up skill check shows the exam-method intro first, with a
                        ' CAT or non-CAT image and its "do not show" box hidden.
                        If 画面遷移区分 = 画面遷移区分.試験開始_スタートアップスキルチェック Then
                            Dim form = New ナレローへようこそ(False)

                            If Dalrorio.科目.科目マスター.CAT Then
                                form.picご利用の手引き.Image = My.Resources.CATについて
                            Else
                                form.picご利用の手引き.Image = My.Resources.試験方法
                            End If

                            form.Text = "試験方法"
                            form.ck表示しない.Visible = False
                            form.ShowDialog()
                        End If

                        If Dalrorio.科目.科目マスター.CAT Then

                            試験開始 = New frm_CAT試験開始

                        Else

                            試験開始 = New frm_試験開始

                        End If

                        ' The first '=' assigns and the second compares. The flag records whether
                        ' this exam came from the skill check before 画面遷移区分 is overwritten to 問題.
                        If 試験開始.ShowDialog = DialogResult.OK Then
                            スタートアップスキルチェック試験 = 画面遷移区分 = 画面遷移区分.試験開始_スタートアップスキルチェック
                            画面遷移区分 = 画面遷移区分.問題
                        Else
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        End If

                    Case 画面遷移区分.試験継続

                        ' Continuing a CAT exam opens the question screen on OK; otherwise the
                        ' start menu opens.
                        Dim dlg = New frm_CAT試験継続
                        If dlg.ShowDialog = DialogResult.OK Then
                            画面遷移区分 = 画面遷移区分.問題
                        Else
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        End If

                    Case 画面遷移区分.問題

                        Dim Form問題 As New frm_問題
                        ' Direct-link questions open above other windows.
                        If Dalrorio.ダイレクト問題表示 Then Form問題.TopMost = True
                        ' The question screen decides the next screen through its 次の画面遷移区分
                        ' property.
                        Form問題.ShowDialog()
                        画面遷移区分 = Form問題.次の画面遷移区分

                        ' After the start-up skill check's exam (not CAT): the run is counted and the survey
                        ' opens with the exam's log (its 送信 sends the survey through the log).
                        If スタートアップスキルチェック試験 AndAlso Dalrorio.学習.試験ログ IsNot Nothing Then
                            ' The counter is increased before it is copied, so the log records the
                            ' count that includes this run.
                            Dalrorio.スタートアップスキルチェック実施回数 += 1
                            Dalrorio.学習.試験ログ.試験実施回数 = Dalrorio.スタートアップスキルチェック実施回数
                            Using アンケート As New スタートアップスキルチェックアンケート(Dalrorio.学習.試験ログ)
                                アンケート.ShowDialog()
                            End Using
                        End If
                        スタートアップスキルチェック試験 = False

                    Case 画面遷移区分.管理ツール

                        ' The tool is opened for the current course only. "管理ツールを再起動" keeps this
                        ' state so the tool opens again, and any other result goes back to the
                        ' start menu.
                        Dim dlg = New ps管理ツール(New Integer() {psApp.コース.コースID}, Nothing, False)
                        Select Case dlg.ShowDialog()
                            Case "管理者が利用者としてログイン"
                                画面遷移区分 = 画面遷移区分.管理者が利用者としてログイン
                            Case "管理ツールを再起動"
                                画面遷移区分 = 画面遷移区分.管理ツール
                            Case Else
                                画面遷移区分 = 画面遷移区分.スタートメニュー
                        End Select


                    Case 画面遷移区分.管理者が利用者としてログイン


                        Dim dlg = New ps利用者としてログイン

                        ' On OK the admin-as-user flag makes the start menu's fall-through route
                        ' back to this screen once. On cancel the admin login is restored with the
                        ' premium system off, and the admin tool reopens.
                        If dlg.ShowDialog = DialogResult.OK Then
                            '利用者として管理ツールを終了
                            psApp.管理者が利用者としてログイン = True
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        Else
                            psApp.管理者が利用者としてログイン = False

                            psApp.ログイン区分 = ログイン区分.管理者
                            psApp.プレミアムシステム有効 = False
                            画面遷移区分 = 画面遷移区分.管理ツール
                        End If

                    Case 画面遷移区分.運用ツール

                        Dim form = New ps運用ツール
                        form.ShowDialog()

                        ' After the operations tool, staff mode returns to staff login; otherwise
                        ' the loop ends.
                        If psApp.スタッフログイン Then
                            画面遷移区分 = 画面遷移区分.スタッフログイン
                        Else
                            画面遷移区分 = 画面遷移区分.ナレロー終了
                        End If

                    Case 画面遷移区分.コース選択

                        Dim dlg = New psコース選択
                        ' A chosen course goes to the start menu. Cancelling returns to staff
                        ' login in staff mode and otherwise ends the loop.
                        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                            画面遷移区分 = 画面遷移区分.スタートメニュー
                        Else
                            If psApp.スタッフログイン Then
                                画面遷移区分 = 画面遷移区分.スタッフログイン
                            Else
                                画面遷移区分 = 画面遷移区分.ナレロー終了
                            End If
                        End If

                    ' Empty because the loop condition already stops on this value.
                    Case 画面遷移区分.ナレロー終了

                    ' Any unhandled state ends the loop.
                    Case Else
                        画面遷移区分 = 画面遷移区分.ナレロー終了

                End Select

            Loop

        Catch ex As EndpointNotFoundException
            ' Catches endpoint failures from any service call in the start-up or the screens, not
            ' only from the login.
            MsgBox("インターネットに接続されていないため、サーバーにアクセスできません。", MsgBoxStyle.SystemModal)
        Catch ex As Exception

            ' The error is recorded first. Staff-only builds also show the stack trace, and other
            ' builds show only the message.
            Dalrorio.エラーを記録する(ex, "StarUp")
            If Dalrorio.スタッフ専用 Then
                MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.SystemModal)
            Else
                MsgBox(ex.Message, MsgBoxStyle.SystemModal)
            End If

        Finally

            ' In staff-login mode no access logout is sent here. Otherwise each logged-in kind
            ' (administrator, main operator, user) logs out, and a session that never logged in
            ' does nothing.
            If Not psApp.スタッフログイン Then

                Select Case psApp.ログイン区分
                    Case ログイン区分.未ログイン

                    Case ログイン区分.管理者
                        psApp.アクセスログアウト()
                    Case ログイン区分.メイン運用者
                        psApp.アクセスログアウト()
                    Case ログイン区分.利用者
                        psApp.アクセスログアウト()
                    Case Else
                End Select

            End If

            ' Runs on every exit from the Try, including the early Returns and the recursive Main
            ' path.
            Dalrorio.Finish()

            API.タスクバー表示()

        End Try

    End Sub


    ''' <summary>
    ''' Returns True when a consent record is cached in Dalrorio or can be downloaded. Only when
    ''' neither exists is the consent dialog shown, with the school's own text for a logged-in user
    ''' when the school supplies it, and only its Yes result returns True. This function does not
    ''' store the dialog's answer in Dalrorio.個人情報同意.
    ''' </summary>
    Public Function 個人情報同意処理() As Boolean

        If Dalrorio.個人情報同意 Is Nothing Then
            Dalrorio.個人情報同意 = Agreement_PrivacyPolicy.Download個人情報同意
        End If

        If Dalrorio.個人情報同意 Is Nothing Then
            Dim dlg = New Agreement_PrivacyPolicy(False)

            If psApp.ログイン区分 <> ログイン区分.未ログイン AndAlso psApp.スクール.個人情報同意内容を指定する Then
                dlg.txtAgreement.Text = psApp.スクール.個人情報同意内容
            End If

            If dlg.ShowDialog = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If

        Else
            Return True
        End If


    End Function

    ''' <summary>
    ''' Follows the same pattern for the survey: the cached answer, then a download by school survey
    ''' type, and only then the dialog, where Yes returns True. The dialog object is created even
    ''' when an existing answer means it is never shown.
    ''' </summary>
    Public Function アンケート処理(ByVal スクールアンケート区分 As String) As Boolean

        If Dalrorio.CATManager.アンケート Is Nothing Then
            Dalrorio.CATManager.アンケート = QuestionaryManager.Downloadアンケート(スクールアンケート区分)
        End If

        Dim dlg = QuestionaryManager.GetQuestionaryByスクールアンケート区分(スクールアンケート区分)

        If Dalrorio.CATManager.アンケート Is Nothing Then
            If dlg.ShowDialog = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If


    End Function


End Module
