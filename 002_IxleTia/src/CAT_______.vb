''' <summary>
''' A settings dialog for the CAT開発支援 options: on load it copies the current values from
''' CAT開発支援Manager into its check boxes and text boxes, and on OK it writes each control's value to
''' the registry under CurrentUser_Staff, using a key name equal to the setting's name. Cancel only
''' closes the dialog, so nothing is stored. The master check box enables or disables the other
''' option groups.
''' </summary>
Public Class CAT開発支援ツール

    Private Sub CAT開発支援ツール_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New System.Windows.Forms.Control() {txt開発中の問題制限時間, txt開発中の問題数}, False)

        ckCAT開発支援ツール有効.Checked = CAT開発支援Manager.CAT開発支援ツール有効

        ck開発中の問題制限時間有効.Checked = CAT開発支援Manager.開発中の問題制限時間有効
        txt開発中の問題制限時間.Text = CommonCode.NothingToAnyValue(Of String)(CAT開発支援Manager.開発中の問題制限時間, "")
        ck常に問題残り時間を表示する.Checked = CAT開発支援Manager.常に問題残り時間を表示する

        ck開発中の問題数有効.Checked = CAT開発支援Manager.開発中の問題数有効
        txt開発中の問題数.Text = CAT開発支援Manager.開発中の問題数
        ckCATサマリーツールのデータをデスクトップに出力する.Checked = CAT開発支援Manager.CATサマリーツールのデータをデスクトップに出力する
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "CAT開発支援ツール有効", ckCAT開発支援ツール有効.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題制限時間有効", ck開発中の問題制限時間有効.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題制限時間", txt開発中の問題制限時間.Text)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "常に問題残り時間を表示する", ck常に問題残り時間を表示する.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題数有効", ck開発中の問題数有効.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "開発中の問題数", txt開発中の問題数.Text)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "CATサマリーツールのデータをデスクトップに出力する", ckCATサマリーツールのデータをデスクトップに出力する.Checked)
        ' Text box contents are stored as raw strings. Setting DialogResult closes a modally shown
        ' form and reports OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnキャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub ckCAT開発支援ツール有効_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckCAT開発支援ツール有効.CheckedChanged
        ' Load setting Checked raises this event only when the value differs from the designer's
        ' initial state.
        gp問題制限時間.Enabled = ckCAT開発支援ツール有効.Checked
        gp問題数.Enabled = ckCAT開発支援ツール有効.Checked
        ckCATサマリーツールのデータをデスクトップに出力する.Enabled = ckCAT開発支援ツール有効.Checked
    End Sub
End Class
