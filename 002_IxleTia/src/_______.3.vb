''' <summary>
''' Modal prompt whose texts come from localized resources and whose two links report the user's
''' choice as DialogResult Yes or No, so the caller can branch after ShowDialog; the close button
''' ends it without either.
''' </summary>
Public Class ライセンス購入

    Private Sub ライセンス購入_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)

        Me.lblメッセージ.Text = CommonCode.GetResourceString("r171011152456405", "IxleTia.LocalizeResourceString")
        Me.llblライセンス購入.Text = CommonCode.GetResourceString("r171119122646349", "IxleTia.LocalizeResourceString")
        Me.llblライセンス購入済.Text = CommonCode.GetResourceString("r171119122712160", "IxleTia.LocalizeResourceString")
        Me.btn閉じる.Text = CommonCode.GetResourceString("r161121120358874", "IxleTia.LocalizeResourceString")
    End Sub

    Private Sub llblライセンス購入_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblライセンス購入.LinkClicked
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub llblライセンス購入済_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblライセンス購入済.LinkClicked
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Private Sub btn閉じる_Click(sender As Object, e As EventArgs) Handles btn閉じる.Click
        ' Closing with no DialogResult set makes a modal ShowDialog call return Cancel, which
        ' stays distinct from both link outcomes.
        Me.Close()
    End Sub
End Class
