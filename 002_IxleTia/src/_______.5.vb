Public Class コンテンツ追加

    ''' <summary>
    ''' Load fires after InitializeComponent, so txtシリアルNO already exists here.
    ''' </summary>
    Private Sub コンテンツ追加_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = DalrorioIcon
        AllControls設定(Me, {txtシリアルNO}, False)

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

    End Sub
End Class
