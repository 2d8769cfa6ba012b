''' <summary>
''' Staff login dialog: it checks the entered ID and password against Dalrorio.Staffs, sets
''' Dalrorio.StaffLoginType to Administrator or Staff, refreshes the owner's menu, and closes with
''' OK. Any empty field, unknown ID or wrong password shows a message and leaves the form open.
''' </summary>
Public Class スタッフログイン

    Private Sub スタッフログイン_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, {txtログインID, txtログインパスワード}, False) 'デフォルトのイベントハンドラを設定する

        txtログインID.Focus()
        txtログインID.Select(1, 0)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtログインID.Text = "" Then
            MsgBox("ログインIDを入力してください")
            Exit Sub
        End If

        If txtログインパスワード.Text = "" Then
            MsgBox("パスワードを入力してください")
            Exit Sub
        End If

        ' The ID must match exactly, case included. If several staff share an ID, the first one
        ' wins.
        Dim A As Staff = Dalrorio.Staffs.Where(Function(x) x.StaffID = txtログインID.Text).FirstOrDefault
        If A Is Nothing Then
            MsgBox("このスタッフは存在しません")
            Exit Sub
        End If

        If A.StaffPassword <> txtログインパスワード.Text Then
            MsgBox("パスワードが不適切です")
            Exit Sub
        End If

        'すべて終了。管理者権限からスタッフにログインを変更できる
        If A.Administrator = True Then
            Dalrorio.StaffLoginType = StaffLoginType.Administrator
            MsgBox("スタッフ（管理者権限あり）に設定しました")
        Else
            Dalrorio.StaffLoginType = StaffLoginType.Staff
            MsgBox("スタッフに設定しました")
        End If
        ' The form must be shown with a frm_スタートメニュー owner, or this cast throws.
        DirectCast(Me.Owner, frm_スタートメニュー).ライセンス認証メニューの設定()

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Me.ActiveControl.Name = "txtログインパスワード" Then
                ' Passing Nothing works because btnOK_Click never reads its arguments.
                btnOK_Click(Nothing, Nothing)
            Else
                Dim N As Boolean = True
                ' Only a bare Shift moves focus backward. Ctrl+Shift+Enter still moves forward.
                If e.Modifiers = Keys.Shift Then N = False
                Me.SelectNextControl(Me.ActiveControl, N, True, True, True)
                e.Handled = True
            End If
        End If

    End Sub

End Class
