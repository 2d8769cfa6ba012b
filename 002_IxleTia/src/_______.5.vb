Public Class コンテンツ追加

    ''' <summary>
    ''' Load fires after InitializeComponent, so txtシリアルNO already exists here.
    ''' </summary>
    Private Sub コンテンツ追加_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = DalrorioIcon
        AllControls設定(Me, {txtシリアルNO}, False)

    End Sub

    ''' <summary>
    ''' Content already bought: this PC is activated with its serial number (アクティベイト.認証する, as the
    ''' activation form does), and the dialog ends with OK so that the start menu starts again.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not アクティベイト.認証する(txtシリアルNO.Text, Nothing, "") Then Exit Sub
        MsgBox("ライセンス認証が完了しました", MsgBoxStyle.Information)
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
