''' <summary>
''' Password dialog that switches the Staff registry value between "eedeed" and an empty string,
''' then ends the application. A wrong password is ignored, and the dialog stays open. Enter in the
''' password box submits, and elsewhere Enter moves focus like Tab.
''' </summary>
Public Class Hirakegoma

    Private Sub Hirakegoma_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'アイコンの設定
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New Control() {Me.txtPassword}, False)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Select Case Me.txtPassword.Text
            Case "<PASSWORD_1>", "<PASSWORD_2>"
                Dim psStaff As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "Staff", "")
                ' Any value other than "eedeed", including the empty default, switches it on.
                If psStaff = "eedeed" Then
                    Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Staff", "")
                Else
                    Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "Staff", "eedeed")
                End If
                Me.Close()
                Application.Exit()
        End Select
    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.ActiveControl.Name = "txtPassword" Then
                Me.btnOK_Click(Nothing, Nothing)
            Else
                ' Shift+Enter passes False, so focus moves backwards. Handled keeps the Enter from
                ' reaching the focused control.
                Dim bSelectUpDown As Boolean = If(e.Modifiers = Keys.Shift, False, True)
                Me.SelectNextControl(Me.ActiveControl, bSelectUpDown, True, True, True)
                e.Handled = True
            End If
        End If
    End Sub
End Class
