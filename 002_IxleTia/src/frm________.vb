''' <summary>
''' A detached toolbar window that forwards each button click and check-box change to the question
''' form that owns it, and that hands control back to that owner when closed. Load stores the owner
''' as the forwarding target, so the window must be shown with a question form as its Owner before
''' any click arrives. Colours both here and on restore depend on whether the current question is a
''' related question.
''' </summary>
Public Class frm_切り離しボタン

    Dim frm As IxleTia.frm_問題

    Private Sub frm_ボタン_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Owner is converted to the question-form type here, so an owner of any other form type
        ' fails at load.
        frm = Me.Owner
        DalrorioSettings.Controlsカスタム設定(Me, DalrorioSettings.BaseColor3, Dalrorio.問題c.現在の問題.関連問題かどうか)
    End Sub

    Private Sub 関連_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 関連.Click
        frm.関連_Click(sender, e)
    End Sub

    Private Sub 解説_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 解説.Click
        frm.解説_Click(sender, e)
    End Sub

    Private Sub リセット_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles リセット.Click
        frm.リセット_Click(sender, e)
    End Sub

    Private Sub 次へ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 次へ.Click
        frm.次へ_Click(sender, e)
    End Sub

    Private Sub 前_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 前.Click
        frm.前_Click(sender, e)
    End Sub

    Private Sub ジャンプ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ジャンプ.Click
        frm.ジャンプ_Click(sender, e)
    End Sub

    Private Sub 次_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 次.Click
        frm.次_Click(sender, e)
    End Sub

    Private Sub 終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了.Click
        frm.終了_Click(sender, e)
    End Sub

    Private Sub 復元最小化_Click(sender As Object, e As EventArgs) Handles 復元最小化.Click
        閉じる()
    End Sub

    ''' <summary>
    ''' Restores the owner's detach button, check boxes and tooltip, then closes and disposes this
    ''' window, so an instance cannot be shown again after this call.
    ''' </summary>
    Public Sub 閉じる()

        ' Related questions give the owner's detach button the related-question background, and
        ' other questions use BaseColor3.
        If Dalrorio.問題c.現在の問題.関連問題かどうか Then
            frm.操作ボタンを切り離す.Image = My.Resources.H_Kirihanasi_Hidari
            frm.操作ボタンを切り離す.BackColor = KanrenBackColor
            frm.ふせん.Visible = False
        Else
            If Dalrorio.学習.学習モード = 学習モード区分.試験モード Or True Then
                frm.ふせん.Visible = False
            Else
                frm.ふせん.Visible = True
            End If
            frm.操作ボタンを切り離す.Image = My.Resources.H_Kirihanasi_Hidari
            frm.操作ボタンを切り離す.BackColor = BaseColor3
        End If

        ' Makes the owner's button panel and taskbar check box visible so the owner's own controls
        ' work after this window goes.
        frm.ボタンパネル.Visible = True
        frm.タスクバーを表示.Visible = True

        frm.ToolTip1.SetToolTip(frm.操作ボタンを切り離す, CommonCode.GetResourceString("r161118142453408", "IxleTia.LocalizeResourceString"))

        Close()
        Dispose()
    End Sub

    Private Sub 復元最小化_MouseHover(sender As Object, e As EventArgs) Handles 復元最小化.MouseHover
        復元最小化.BackColor = Color.Aqua
    End Sub

    Private Sub 復元最小化_MouseLeave(sender As Object, e As EventArgs) Handles 復元最小化.MouseLeave
        ' Restores the background that matches the related or normal styling, undoing the hover
        ' colour.
        If Dalrorio.問題c.現在の問題.関連問題かどうか Then
            復元最小化.BackColor = KanrenBackColor
        Else
            復元最小化.BackColor = DalrorioSettings.DefaultBackColor
        End If
    End Sub

    Private Sub ふせん_CheckedChanged(sender As Object, e As EventArgs) Handles ふせん.CheckedChanged
        ' Mirroring runs one way only: a change on the owner's check box does not update this one.
        frm.ふせん.Checked = ふせん.Checked
    End Sub

    Private Sub タスクバーを表示_CheckedChanged(sender As Object, e As EventArgs) Handles タスクバーを表示.CheckedChanged
        frm.タスクバーを表示.Checked = タスクバーを表示.Checked
    End Sub
End Class
