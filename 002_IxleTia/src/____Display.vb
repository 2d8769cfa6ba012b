''' <summary>
''' A form showing text in txtテキスト, with a clear button that empties it; on Load it sets the icon
''' and applies the shared control settings.
''' </summary>
Public Class テキストDisplay

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

    End Sub

    Private Sub クリア_Button_Click(sender As Object, e As EventArgs) Handles クリア_Button.Click

        txtテキスト.Text = ""

    End Sub

    Private Sub テキストDisplay_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = DalrorioIcon

        ' Unlike the list dialog, which passes Nothing, this call passes the text box as the
        ' second argument.
        DalrorioSettings.AllControls設定(Me, New Control() {txtテキスト}, False)
    End Sub
End Class
