' Shows a dialog where the signed-in account's two email addresses are edited, checked and saved,
' or cleared and saved by the reset link. psApp.ログイン区分 picks which record is used: the
' administrator, the user, or the main-operator fields on the school record. The same record is
' read on load and written on OK or reset. Saving first writes the text into that shared in-memory
' record and then sends the whole record through ServiceClientRun, repeating the call while
' ServiceClientRunException is thrown. Any other exception escapes, and only a completed save sets
' DialogResult to OK.
Imports IxleTia.psService

Public Class psメールアドレス設定

    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = DalrorioIcon

        AllControls設定(Me, {txtメールアドレス1, txtメールアドレス2}, False)

        Select Case psApp.ログイン区分
            Case ログイン区分.管理者
                'ログインIDをメールアドレス1の既定値にする場合は、その旨表示しておく
                If psApp.スクール.ログインIDをメールアドレス1の既定値にする Then

                    ' With the option on and no stored address, the login ID and domain name are
                    ' joined with nothing in between. The result appears only in the box and is
                    ' stored only if OK is pressed.
                    If psApp.管理者.管理者メールアドレス1 = "" Then
                        txtメールアドレス1.Text = psApp.管理者.管理者ログインID & psApp.スクール.ドメイン名
                    Else
                        txtメールアドレス1.Text = psApp.管理者.管理者メールアドレス1
                    End If
                Else
                    txtメールアドレス1.Text = psApp.管理者.管理者メールアドレス1
                End If

                txtメールアドレス2.Text = psApp.管理者.管理者メールアドレス2
            Case ログイン区分.利用者
                'ログインIDをメールアドレス1の既定値にする場合は、その旨表示しておく
                If psApp.スクール.ログインIDをメールアドレス1の既定値にする Then
                    If psApp.利用者.利用者メールアドレス1 = "" Then
                        txtメールアドレス1.Text = psApp.利用者.利用者ログインID & psApp.スクール.ドメイン名
                    Else
                        txtメールアドレス1.Text = psApp.利用者.利用者メールアドレス1
                    End If
                Else
                    txtメールアドレス1.Text = psApp.利用者.利用者メールアドレス1
                End If

                txtメールアドレス2.Text = psApp.利用者.利用者メールアドレス2
            ' The main operator's addresses are kept on the school record, not on a person record.
            Case ログイン区分.メイン運用者
                txtメールアドレス1.Text = psApp.スクール.メイン運用者メールアドレス1
                txtメールアドレス2.Text = psApp.スクール.メイン運用者メールアドレス2
            ' Other login kinds leave both boxes as AllControls設定 left them, and nothing is
            ' loaded.
            Case Else
        End Select

        ' Puts the caret at the start of the first box with no text selected, so typing does not
        ' replace the default.
        txtメールアドレス1.SelectionLength = 0
        txtメールアドレス1.SelectionStart = 0
        txtメールアドレス1.Focus()

        ' The reset link is shown only when Dalrorio.スタッフ専用 is true.
        llblメールアドレスをリセット.Visible = Dalrorio.スタッフ専用

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing with Cancel leaves the psApp records untouched, because they are changed only in
        ' the OK and reset handlers.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        'Enterキーの場合
        If e.KeyCode = 13 Then
            ' Enter in the second, last box submits the form directly. The handler ignores its
            ' arguments, so Nothing is passed.
            If Me.ActiveControl.Name = "txtメールアドレス2" Then
                btnOK_Click(Nothing, Nothing)
                Exit Sub
            End If

            Dim fw As Boolean = True

            '  Shift Key
            If e.Modifiers = Keys.Shift Then
                fw = False
            Else
            End If

            ' The arguments mean forward or back, tab stops only, include nested controls, and
            ' wrap past the last control.
            Call SelectNextControl(Me.ActiveControl, fw, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Async Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If txtメールアドレス1.Text = "" Then
            MsgBox(GetResourceString("r161120162430970", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' The first address is required and must be valid. The second is optional and is checked
        ' only when it is non-empty.
        If txtメールアドレス1.Text <> "" AndAlso IsValidEmail(txtメールアドレス1.Text) = False Then
            MsgBox(GetResourceString("r161120162442620", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        If txtメールアドレス2.Text <> "" AndAlso IsValidEmail(txtメールアドレス2.Text) = False Then
            MsgBox(GetResourceString("r161120162453896", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        Select Case psApp.ログイン区分
            Case ログイン区分.管理者
                ' The shared record is changed before the call. If the save never succeeds, psApp
                ' still holds the new values.
                psApp.管理者.管理者メールアドレス1 = txtメールアドレス1.Text
                psApp.管理者.管理者メールアドレス2 = txtメールアドレス2.Text

                Dim sr As New ServiceClientRun

                ' A ServiceClientRunException is caught and ignored, which sends control back to
                ' repeat the same call. The loop leaves only on success or on another exception.
                Do
                    Try
                        Await sr.RunSub1Async(Of 管理者)(
                          AddressOf psApp.Service.UpdateAdministratorAsync,
                          psApp.管理者, GetResourceString("r161120162650729", "IxleTia.LocalizeResourceString"))
                        Exit Do

                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            Case ログイン区分.利用者
                psApp.利用者.利用者メールアドレス1 = txtメールアドレス1.Text
                psApp.利用者.利用者メールアドレス2 = txtメールアドレス2.Text

                Dim sr As New ServiceClientRun

                Do
                    Try
                        ' The user update takes an array, so the single user is wrapped in a
                        ' one-element array.
                        Await sr.RunSub1Async(Of 利用者())(
                          AddressOf psApp.Service.UpdateUsersAsync,
                          {psApp.利用者}, GetResourceString("r161120162650729", "IxleTia.LocalizeResourceString"))
                        Exit Do

                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            Case ログイン区分.メイン運用者
                psApp.スクール.メイン運用者メールアドレス1 = txtメールアドレス1.Text
                psApp.スクール.メイン運用者メールアドレス2 = txtメールアドレス2.Text

                Dim sr As New ServiceClientRun

                Do
                    Try
                        ' The whole school record is sent, so any other pending changes on
                        ' psApp.スクール go with it.
                        Await sr.RunSub1Async(Of スクール)(
                          AddressOf psApp.Service.UpdateSchoolAsync,
                          psApp.スクール, GetResourceString("r161120162650729", "IxleTia.LocalizeResourceString"))
                        Exit Do

                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            ' For any other login kind nothing is saved, yet the dialog still returns OK below.
            Case Else

        End Select

        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' Clears both stored addresses for the current login kind and saves them at once, with no
    ''' confirmation. It then closes with OK. When the login-ID default option is on, the next load
    ''' shows the login ID plus domain again.
    ''' </summary>
    Private Async Sub llblメールアドレスをリセット_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblメールアドレスをリセット.LinkClicked
        Select Case psApp.ログイン区分
            Case ログイン区分.管理者
                psApp.管理者.管理者メールアドレス1 = ""
                psApp.管理者.管理者メールアドレス2 = ""

                Dim sr As New ServiceClientRun

                Do
                    Try
                        Await sr.RunSub1Async(Of 管理者)(
                          AddressOf psApp.Service.UpdateAdministratorAsync,
                          psApp.管理者, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
                        Exit Do

                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            Case ログイン区分.利用者
                psApp.利用者.利用者メールアドレス1 = ""
                psApp.利用者.利用者メールアドレス2 = ""

                Dim sr As New ServiceClientRun

                Do
                    Try
                        Await sr.RunSub1Async(Of 利用者())(
                          AddressOf psApp.Service.UpdateUsersAsync,
                          {psApp.利用者}, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
                        Exit Do

                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            Case ログイン区分.メイン運用者
                psApp.スクール.メイン運用者メールアドレス1 = ""
                psApp.スクール.メイン運用者メールアドレス2 = ""

                Dim sr As New ServiceClientRun

                Do
                    Try
                        Await sr.RunSub1Async(Of スクール)(
                          AddressOf psApp.Service.UpdateSchoolAsync,
                          psApp.スクール, GetResourceString("r161119165036236", "IxleTia.LocalizeResourceString"))
                        Exit Do

                    Catch ex As ServiceClientRunException
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop

            Case Else

        End Select

        ' OK is reached only after the save loop finishes or after the Case Else branch.
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
