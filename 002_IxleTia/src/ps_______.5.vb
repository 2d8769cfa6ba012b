''' <summary>
''' Dialog that collects a new administrator's name, login ID and category, and closes with OK only
''' after they pass validation. Load sets the icon, passes the three entry controls to
''' DalrorioSettings.AllControls設定 and puts focus in the name box. The OK handler checks in a fixed
''' order and stops at the first failure with a localized message, asking the service whether the
''' login ID already belongs to an administrator or a user.
''' </summary>
Public Class ps新規登録管理者
    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, {txt管理者ログインID, txt管理者名, cmb管理者区分}, False)
        txt管理者名.Focus()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Plain Enter moves focus forward in tab order; Shift+Enter makes Modifiers equal
            ' Keys.Shift, so focus moves backward. Handled keeps the key from reaching the
            ' control.
            Dim SHIFT_KEY_UP As Boolean = (e.Modifiers <> Keys.Shift)
            SelectNextControl(ActiveControl, SHIFT_KEY_UP, True, True, True)
            e.Handled = True
        End If
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Async Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txt管理者名.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161119163618865", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        If txt管理者ログインID.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161119163449103", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' LCase makes the reserved-name check case-insensitive, so "Administrator" is rejected
        ' too.
        If LCase(txt管理者ログインID.Text) = "administrator" Then
            MsgBox(CommonCode.GetResourceString("r161122134151513", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        Dim src As New ServiceClientRun

        Dim sts管理者 As Nullable(Of Int32)
        Dim stsユーザー As Nullable(Of Int32)
        Dim se As ServiceClientRunException
        Dim sex As Exception
        ' A ServiceClientRunException keeps the loop going, so both lookups rerun from the start;
        ' any other exception is rethrown.
        Do
            Try
                sts管理者 = Await src.RunFunc2Async(Of String, String, Nullable(Of Int32))(AddressOf psApp.Service.GetAdminIDByLoginIDAsync, psApp.スクール.スクールID, txt管理者ログインID.Text, "")
                stsユーザー = Await src.RunFunc2Async(Of String, String, Nullable(Of Int32))(AddressOf psApp.Service.GetUserIDByLoginIDAsync, psApp.スクール.スクールID, txt管理者ログインID.Text, "")
                Exit Do
            Catch ex As ServiceClientRunException
                se = ex
            Catch ex As Exception
                sex = ex
                Throw sex
            End Try
        Loop

        ' A value means an ID already exists for this login ID in the school; Nothing means it is
        ' free.
        If sts管理者.HasValue Then
            MsgBox(CommonCode.GetResourceString("r161122134211863", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        If stsユーザー.HasValue Then
            MsgBox(CommonCode.GetResourceString("r161122134226425", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' The category is checked only after the service lookups pass.
        If cmb管理者区分.Text = "" Then
            MsgBox(CommonCode.GetResourceString("r161119163635761", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        Me.DialogResult = DialogResult.OK
    End Sub
End Class
