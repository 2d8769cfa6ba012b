''' <summary>
''' A dialog that lets the current login set a new password. On load it shows an optional school-set
''' comment and puts the cursor in the password box. Enter moves focus between controls and submits
''' from the confirmation box. OK checks both entries, then writes the password to the admin, user
''' or main-operator record chosen by psApp.ログイン区分, sends that record to the service, and closes
''' with OK. The password is hashed with MD5暗号化 when 個人情報を登録しない is set and stored as typed
''' otherwise.
''' </summary>
Public Class psパスワード設定

    '*****************************************************************************
    '*　　機能：起動時処理                                                     　*
    '*　　引数：    sender   : 呼び出し元オブジェクト                           　*
    '*　　　　  :    e        : 発生したイベント                                 　*
    '*　　戻値：　　なし　　　　　　　　　　　　　　　　　　　　　　　　　      　*
    '*****************************************************************************
    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, {txtパスワード, txtパスワード確認用}, False)

        'パスワード設定コメント
        If psApp.スクール.パスワード設定コメント有効 Then

            ' The label gets its text and becomes visible only when the school enables the
            ' comment; otherwise it keeps its designer state.
            lblパスワード設定コメント.Text = psApp.スクール.パスワード設定コメント
            lblパスワード設定コメント.Visible = True

        End If

        '先頭にカーソルを置く
        txtパスワード.SelectionLength = 0
        ' The selection is cleared and the caret set to the start before focusing, so the box
        ' opens with no highlighted text.
        txtパスワード.SelectionStart = 0
        txtパスワード.Focus()
    End Sub

    '*****************************************************************************
    '*　　機能：キャンセルボタンクリック時処理                                　  *
    '*　　引数：    sender   : 呼び出し元オブジェクト                           　*
    '*　　　　  :    e        : 発生したイベント                               　　*
    '*　　戻値：　　なし                                                     　　*
    '*****************************************************************************
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        '****** キャンセル終了 ******
        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    '*****************************************************************************
    '*　　機能：キーダウン時処理                                                 *
    '*　　引数：    sender   : 呼び出し元オブジェクト                            *
    '*　　　　  :    e        : 発生したイベント                               　　*
    '*　　戻値：　　なし                                                     　　*
    '*****************************************************************************
    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) _
                                            Handles Me.KeyDown
        If (e.KeyCode = Keys.Enter) Then

            ' Enter in the confirmation box submits through the OK handler with Nothing arguments,
            ' and Exit Sub skips the focus move. The check compares the control's name string, so
            ' renaming that textbox breaks this path.
            If ActiveControl.Name = "txtパスワード確認用" Then btnOK_Click(Nothing, Nothing) : Exit Sub

            ' The forward argument is False only when the modifiers are exactly Shift, so
            ' Shift+Enter steps back and plain Enter steps forward through tab-stop controls,
            ' including nested ones, wrapping at the ends.
            Me.SelectNextControl(ActiveControl, Not e.Modifiers = Keys.Shift, True, True, True)
            e.Handled = True
        End If
    End Sub

    '*****************************************************************************
    '*　　機能：OKボタンクリック時処理                                           *
    '*　　引数：    sender   : 呼び出し元オブジェクト                            *
    '*　　　　　　 e        : 発生したイベント                                   *
    '*　　戻値：　　なし                                                        *
    '*****************************************************************************
    Private Async Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Checks run in order: password empty, password shorter than six characters ("abc12" has
        ' length 5 and is rejected), confirmation empty, then mismatch. Each failure shows a
        ' message and returns without setting DialogResult, so the dialog stays open.
        If txtパスワード.Text = "" Then Call MsgBox(CommonCode.GetResourceString("r161120162050704", "IxleTia.LocalizeResourceString")) : Exit Sub
        If Len(txtパスワード.Text) < 6 Then Call MsgBox(CommonCode.GetResourceString("r161120161125526", "IxleTia.LocalizeResourceString")) : Exit Sub
        If txtパスワード確認用.Text = "" Then Call MsgBox(CommonCode.GetResourceString("r161120162125903", "IxleTia.LocalizeResourceString")) : Exit Sub
        If txtパスワード.Text <> txtパスワード確認用.Text Then Call MsgBox(CommonCode.GetResourceString("r161120162146962", "IxleTia.LocalizeResourceString")) : Exit Sub

        ' The login kind picks which record holds the password and which service method saves it.
        Select Case psApp.ログイン区分
            Case ログイン区分.管理者
                ' The same message is shown before saving in all three branches.
                Call MsgBox(CommonCode.GetResourceString("r161120162158469", "IxleTia.LocalizeResourceString"))
                If (psApp.スクール.個人情報を登録しない) Then

                    psApp.管理者.管理者パスワード = MD5暗号化(txtパスワード.Text)
                Else
                    psApp.管理者.管理者パスワード = txtパスワード.Text
                End If

                Dim clientRun As New ServiceClientRun
                ' A ServiceClientRunException is caught and ignored, so the loop repeats the same
                ' update until a call finishes and reaches Exit Do. Any other exception is
                ' rethrown and leaves the handler before DialogResult is set.
                Do
                    Try
                        Await clientRun. _
                            RunSub1Async(Of psService.管理者)(AddressOf psApp.Service.UpdateAdministratorAsync, _
                                                                psApp.管理者, _
                                                                CommonCode.GetResourceString("r161120162219443", "IxleTia.LocalizeResourceString"))
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            Case ログイン区分.利用者
                Call MsgBox(CommonCode.GetResourceString("r161120162158469", "IxleTia.LocalizeResourceString"))
                If (psApp.スクール.個人情報を登録しない) Then

                    psApp.利用者.利用者パスワード = MD5暗号化(txtパスワード.Text)
                Else
                    psApp.利用者.利用者パスワード = txtパスワード.Text
                End If
                Dim clientRun As New ServiceClientRun
                Do
                    Try
                        Await clientRun. _
                            RunSub1Async(Of psService.利用者())(AddressOf psApp.Service.UpdateUsersAsync, _
                                                                {psApp.利用者}, _
                                                                CommonCode.GetResourceString("r161120162219443", "IxleTia.LocalizeResourceString"))
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
            Case ログイン区分.メイン運用者
                Call MsgBox(CommonCode.GetResourceString("r161120162158469", "IxleTia.LocalizeResourceString"))
                If (psApp.スクール.個人情報を登録しない) Then

                    psApp.スクール.メイン運用者パスワード = MD5暗号化(txtパスワード.Text)
                Else
                    psApp.スクール.メイン運用者パスワード = txtパスワード.Text
                End If
                Dim clientRun As New ServiceClientRun
                Do
                    Try
                        Await clientRun. _
                            RunSub1Async(Of psService.スクール)(AddressOf psApp.Service.UpdateSchoolAsync, _
                                                                psApp.スクール, _
                                                                CommonCode.GetResourceString("r161120162219443", "IxleTia.LocalizeResourceString"))
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
            ' Other login kinds save nothing but still fall through and close the dialog with OK.
            Case Else

        End Select

        ' This is reached only after the chosen update has completed, or for an unmatched login
        ' kind. Setting DialogResult closes the modal dialog and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
