''' <summary>
''' Form placed near the screen's bottom-right corner that closes itself when clicked.
''' </summary>
Public Class 正解アップダミー
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Location = New Point(画面情報.幅 - 540, 画面情報.高さ - 200)
    End Sub

    Private Sub 正解アップダミー_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

End Class
