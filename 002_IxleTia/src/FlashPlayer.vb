''' <summary>
''' Dialog that closes with an OK result, either from its OK button or after its link hands a web
''' page to Webページを開く, and shows DalrorioIcon as its window icon.
''' </summary>
Public Class FlashPlayer

    Private Sub OK_Click(sender As System.Object, e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub url_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles url.LinkClicked
        Webページを開く("http://get.adobe.com/jp/flashplayer/", Webページを開くブラウザ区分.既定のブラウザ)
        ' Setting DialogResult closes a modally shown form, so following the link also dismisses
        ' the dialog with the same OK result as the button.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FlashPlayer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
    End Sub
End Class
