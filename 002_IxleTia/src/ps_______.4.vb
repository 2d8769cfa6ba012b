Imports System.Windows.Forms

Public Class psパスワード変更
    ''' <summary>
    ''' Runs when the form loads. It applies the shared icon and control settings, then puts the
    ''' caret at the start of the new-password box and focuses it. The reset link is shown only when
    ''' Dalrorio.スタッフ専用 is True.
    ''' </summary>
    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '------------------------------------------------------------
        'プロパティ設定
        '------------------------------------------------------------
        Me.Icon = Dalrorio.DalrorioIcon

        '------------------------------------------------------------
        'コントロール毎の操作・設定
        '------------------------------------------------------------
        DalrorioSettings.AllControls設定(Me, {txt変更後パスワード, txt変更後パスワード確認用}, False)

        txt変更後パスワード.SelectionLength = 0
        txt変更後パスワード.SelectionStart = 0
        txt変更後パスワード.Focus()

        ' Keeps the reset path hidden from everyone except users for whom スタッフ専用 is set.
        llblパスワードリセット.Visible = Dalrorio.スタッフ専用
    End Sub

    ''' <summary>
    ''' Returns True when the new password differs from the stored one and False when they match, so
    ''' callers treat False as a rejection. The stored value is compared in hashed form only when
    ''' the school's 個人情報を登録しない flag is non-Nothing and True.
    ''' </summary>
    Private Function 変更前パスワードと変更後パスワードが同じでないかチェック(変更前パスワード As String, 変更後パスワード As String) As Boolean
        If psApp.スクール.個人情報を登録しない IsNot Nothing AndAlso psApp.スクール.個人情報を登録しない = True Then
            ' A stored value of exactly 32 characters is taken as already MD5-converted. The typed
            ' password is then hashed before comparing, so a stored 32-character digest of
            ' "abcdef" matches when "abcdef" is typed again. Any other length is compared as plain
            ' text.
            If 変更前パスワード.Length = 32 Then
                'MD5変換
                If 変更前パスワード = CommonCode.MD5暗号化(変更後パスワード) Then
                    Return False
                Else
                    Return True
                End If
            Else
                'MD5変換してない
                If 変更前パスワード = 変更後パスワード Then
                    Return False
                Else
                    Return True
                End If
            End If
        Else
            'MD5変換してない
            If 変更前パスワード = 変更後パスワード Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Lets Enter act as the submit key only in the confirmation box. In every other control, Enter
    ''' moves focus the way Tab does.
    ''' </summary>
    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.ActiveControl.Name = "txt変更後パスワード確認用" Then
                btnOK_Click(Nothing, Nothing)
            Else
                ' Focus moves backward only when Shift alone is held. Ctrl+Shift+Enter, for
                ' example, still moves forward because the modifiers are not exactly Shift.
                Dim forward As Boolean = (e.Modifiers <> Keys.Shift)
                SelectNextControl(ActiveControl, forward, True, True, True)
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the two text boxes in a fixed order and shows the first failing message. It then
    ''' saves the new password for the object that matches the current login kind, and closes the
    ''' dialog with OK.
    ''' </summary>
    Private Async Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txt変更後パスワード.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161120161049405", "IxleTia.LocalizeResourceString"))    '  変更後のパスワードを入力してください。
        ElseIf Len(txt変更後パスワード.Text) < 6 Then
            MsgBox(CommonCode.GetResourceString("r161120161125526", "IxleTia.LocalizeResourceString"))    '  パスワードは6桁以上で入力してください。
        ElseIf txt変更後パスワード確認用.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161120161220043", "IxleTia.LocalizeResourceString"))    '  変更後のパスワード(確認)を入力してください。
        ElseIf txt変更後パスワード.Text <> txt変更後パスワード確認用.Text Then
            MsgBox(CommonCode.GetResourceString("r161120161236245", "IxleTia.LocalizeResourceString"))    '  変更後のパスワードと変更後のパスワード(確認)が同じであることを確認してください。
        Else
            ' Each login kind keeps its password on a different in-memory object, and each is sent
            ' through its own service update.
            Select Case psApp.ログイン区分
                Case ログイン区分.管理者
                    If 変更前パスワードと変更後パスワードが同じでないかチェック(psApp.管理者.管理者パスワード, txt変更後パスワード.Text) = False Then
                        MsgBox(CommonCode.GetResourceString("r180410152338267", "IxleTia.LocalizeResourceString"))    '  変更前のパスワードと変更後のパスワードが同じです。
                        Exit Sub
                    End If
                    ' Uses the same flag test as the comparison function, so the stored form (an
                    ' MD5 string or plain text) follows the school setting at the moment of
                    ' saving.
                    If psApp.スクール.個人情報を登録しない IsNot Nothing AndAlso psApp.スクール.個人情報を登録しない = True Then
                        psApp.管理者.管理者パスワード = CommonCode.MD5暗号化(txt変更後パスワード.Text)
                    Else
                        psApp.管理者.管理者パスワード = txt変更後パスワード.Text
                    End If
                    Dim cRun As New ServiceClientRun
                    ' Repeats the update whenever ServiceClientRunException is raised and leaves
                    ' the loop only after a successful call; any other exception is rethrown to
                    ' the caller.
                    Do
                        Try
                            Await cRun.RunSub1Async(Of psService.管理者)(AddressOf psApp.Service.UpdateAdministratorAsync, psApp.管理者, CommonCode.GetResourceString("r161120161325268", "IxleTia.LocalizeResourceString"))    '  通信中です。しばらくお待ちください。
                            Exit Do
                        Catch ex As ServiceClientRunException
                        Catch ex As Exception
                            Throw ex
                        End Try
                    Loop
                    MsgBox(CommonCode.GetResourceString("r161120161420902", "IxleTia.LocalizeResourceString"))    '  変更に成功しました。
                Case ログイン区分.利用者
                    If 変更前パスワードと変更後パスワードが同じでないかチェック(psApp.利用者.利用者パスワード, txt変更後パスワード.Text) = False Then
                        MsgBox(CommonCode.GetResourceString("r180410152338267", "IxleTia.LocalizeResourceString"))    '  変更前のパスワードと変更後のパスワードが同じです。
                        Exit Sub
                    End If
                    If psApp.スクール.個人情報を登録しない IsNot Nothing AndAlso psApp.スクール.個人情報を登録しない = True Then
                        psApp.利用者.利用者パスワード = CommonCode.MD5暗号化(txt変更後パスワード.Text)
                    Else
                        psApp.利用者.利用者パスワード = txt変更後パスワード.Text
                    End If
                    Dim cRun As New ServiceClientRun
                    Do
                        Try
                            ' UpdateUsersAsync takes an array, so the single current user is
                            ' wrapped in a one-element array.
                            Await cRun.RunSub1Async(Of psService.利用者())(AddressOf psApp.Service.UpdateUsersAsync, New psService.利用者() {psApp.利用者}, CommonCode.GetResourceString("r161120161325268", "IxleTia.LocalizeResourceString"))    '  通信中です。しばらくお待ちください。
                            Exit Do
                        Catch ex As ServiceClientRunException
                        Catch ex As Exception
                            Throw ex
                        End Try
                    Loop
                    MsgBox(CommonCode.GetResourceString("r161120161420902", "IxleTia.LocalizeResourceString"))    '  変更に成功しました。
                Case ログイン区分.メイン運用者
                    If 変更前パスワードと変更後パスワードが同じでないかチェック(psApp.スクール.メイン運用者パスワード, txt変更後パスワード.Text) = False Then
                        MsgBox(CommonCode.GetResourceString("r180410152338267", "IxleTia.LocalizeResourceString"))    '  変更前のパスワードと変更後のパスワードが同じです。
                        Exit Sub
                    End If
                    If psApp.スクール.個人情報を登録しない IsNot Nothing AndAlso psApp.スクール.個人情報を登録しない = True Then
                        psApp.スクール.メイン運用者パスワード = CommonCode.MD5暗号化(txt変更後パスワード.Text)
                    Else
                        psApp.スクール.メイン運用者パスワード = txt変更後パスワード.Text
                    End If
                    Dim cRun As New ServiceClientRun
                    Do
                        Try
                            Await cRun.RunSub1Async(Of psService.スクール)(AddressOf psApp.Service.UpdateSchoolAsync, psApp.スクール, CommonCode.GetResourceString("r161120161325268", "IxleTia.LocalizeResourceString"))    '  通信中です。しばらくお待ちください。
                            Exit Do
                        Catch ex As ServiceClientRunException
                        Catch ex As Exception
                            Throw ex
                        End Try
                    Loop
                    MsgBox(CommonCode.GetResourceString("r161120161420902", "IxleTia.LocalizeResourceString"))    '  変更に成功しました。
                ' Login kinds not listed here send nothing, yet execution still reaches the OK
                ' result below.
                Case Else
            End Select
            ' Setting DialogResult on a form shown with ShowDialog closes it and hands OK back to
            ' the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Writes the new-password box's text straight into the current account's password, without the
    ''' length, confirmation or same-as-before checks. The text is stored as typed, with no MD5
    ''' conversion, and the dialog then closes with OK.
    ''' </summary>
    Private Async Sub llblパスワードリセット_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblパスワードリセット.LinkClicked
        Select Case psApp.ログイン区分
            Case ログイン区分.管理者
                psApp.管理者.管理者パスワード = txt変更後パスワード.Text
                Dim cRun As New ServiceClientRun
                Do
                    Try
                        Await cRun.RunSub1Async(Of psService.管理者)(AddressOf psApp.Service.UpdateAdministratorAsync, psApp.管理者, CommonCode.GetResourceString("r161119173139701", "IxleTia.LocalizeResourceString"))    '  通信中です。しばらくお待ちください。
                        ' Reloads the administrator by ID after the update so psApp.管理者 holds the
                        ' server's copy. This fetch passes an empty message string.
                        psApp.管理者 = Await cRun.RunFunc1Async(Of Integer, psService.管理者)(AddressOf psApp.Service.GetAdministratorByAdminIDAsync, psApp.管理者.管理者ID, "")
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
                MsgBox(CommonCode.GetResourceString("r161120161646140", "IxleTia.LocalizeResourceString"))    '  無事に更新できました。
            Case ログイン区分.メイン運用者
                psApp.スクール.メイン運用者パスワード = txt変更後パスワード.Text
                Dim cRun As New ServiceClientRun
                Do
                    Try
                        Await cRun.RunSub1Async(Of psService.スクール)(AddressOf psApp.Service.UpdateSchoolAsync, psApp.スクール, CommonCode.GetResourceString("r161119173139701", "IxleTia.LocalizeResourceString"))    '  通信中です。しばらくお待ちください。
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
                MsgBox(CommonCode.GetResourceString("r161120161646140", "IxleTia.LocalizeResourceString"))    '  無事に更新できました。
            ' Covers 利用者 and any other login kind not matched above, so each of them updates the
            ' user record.
            Case Else
                psApp.利用者.利用者パスワード = txt変更後パスワード.Text
                Dim cRun As New ServiceClientRun
                Do
                    Try
                        Await cRun.RunSub1Async(Of psService.利用者())(AddressOf psApp.Service.UpdateUsersAsync, New psService.利用者() {psApp.利用者}, CommonCode.GetResourceString("r161119173139701", "IxleTia.LocalizeResourceString"))    '  通信中です。しばらくお待ちください。
                        ' As in the administrator branch, the user is fetched again by ID and
                        ' replaces psApp.利用者. The school branch above does no such reload.
                        psApp.利用者 = Await cRun.RunFunc1Async(Of Integer, psService.利用者)(AddressOf psApp.Service.GetUserByUserIDAsync, psApp.利用者.利用者ID, "")
                        Exit Do
                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
                MsgBox(CommonCode.GetResourceString("r161120161646140", "IxleTia.LocalizeResourceString"))    '  無事に更新できました。
        End Select

        ' Reached after any branch completes, so a successful reset always closes the dialog with
        ' OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
