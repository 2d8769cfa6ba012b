''' <summary>
''' Dialog that checks a typed school ID and saves it, either to the current user's registry area or
''' through AdminActionManager, depending on two Dalrorio flags. The form closes with OK only after
''' a save that did not throw. An exception shows its message and closes with Cancel. Enter in the
''' ID box submits, and Enter elsewhere moves focus.
''' </summary>
Public Class psスクールID入力

    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        'フォームのコントロールを一括設定
        DalrorioSettings.AllControls設定(Me, New Control() {txtスクールID}, False)
        ' Caret at the start with nothing selected, so typing does not replace existing text.
        txtスクールID.SelectionStart = 0
        txtスクールID.SelectionLength = 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try
            '全角文字チェック
            If CommonCode.文字列に全角文字が含まれているか(txtスクールID.Text) Then
                MsgBox("全角文字は使用できません")
            Else
                ' The ID goes per-user only when both flags are true; otherwise it is appended to
                ' the admin command after one space.
                If Dalrorio.仮想デスクトップ有効 AndAlso Dalrorio.スクールIDを個別に登録する Then
                    Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "psスクールID", txtスクールID.Text)
                Else
                    Dalrorio.AdminActionManager.AdminAction実行("psInitialSettings_SchoolID " & txtスクールID.Text)
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            MsgBox("スクールIDの保存に失敗しました" & vbCrLf & ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub psログイン_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Me.ActiveControl.Name = "txtスクールID" Then
                ' Both arguments are Nothing; btnOK_Click reads neither.
                btnOK_Click(Nothing, Nothing)
            Else
                '-かTabキーでフォーカス移動
                Dim isForward As Boolean = Not (e.Modifiers = Keys.Shift)
                ' Moves in tab order, backwards when Shift is held, wrapping past the ends.
                Me.SelectNextControl(Me.ActiveControl, isForward, True, True, True)
                'TextBoxにビープ音が鳴るのを避けるため
                e.Handled = True
            End If
        End If
    End Sub
End Class
