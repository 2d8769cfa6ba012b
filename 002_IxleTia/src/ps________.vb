''' <summary>
''' Dialog that collects schedule text: OK accepts only a non-empty entry, otherwise it shows a
''' message and stays open. Cancel closes with Cancel. Enter in the text box acts as OK; elsewhere
''' Enter moves focus to the next control, or the previous one with Shift.
''' </summary>
Public Class psスケジュール入力

    Private Sub psスケジュール入力_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Icon = DalrorioIcon

        AllControls設定(Me, {Me.txtスケジュール}, False)

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If txtスケジュール.Text = "" Then

            MsgBox(GetResourceString("r161120142017382", "IxleTia.LocalizeResourceString"))

        Else

            ' Setting DialogResult closes a modal dialog and returns OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK


        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then

            If Me.ActiveControl.Name = "txtスケジュール" Then

                btnOK_Click(Nothing, Nothing)

            Else

                ' Only Shift alone reverses direction; Shift combined with another modifier still
                ' moves forward.
                Dim isForward As Boolean = Not (e.Modifiers = Keys.Shift)

                Me.SelectNextControl(Me.ActiveControl, isForward, True, True, True)

                ' Marks Enter as handled once focus has moved.
                e.Handled = True

            End If

        End If

    End Sub
End Class
