''' <summary>
''' Dialog form that runs the shared Dalrorio control setup on load, passing txt名簿 and False, and
''' closes with OK when btnOK is clicked.
''' </summary>
Public Class ps名簿

    Private Sub psStメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        'フォームのコントロールを一括設定
        DalrorioSettings.AllControls設定(Me, New Control() {txt名簿}, False)
    End Sub

    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
