''' <summary>
''' Groups one シリーズ with a ダウンロード時刻 and arrays of 問題, 学習問題ログ and RD利用者2; the private parameterless
''' constructor means callers outside the class must pass a シリーズ to create one.
''' </summary>
Public Class RD問題ログ分析Model2
    Private Sub New()
    End Sub
    Public Sub New(ByVal _シリーズ As シリーズ)
        Me.シリーズ = _シリーズ
    End Sub
    Public Property ダウンロード時刻 As DateTime
    Public Property メイン問題c As DalrorioCloudService.問題()
    Public Property 学習問題ログc As psService.学習問題ログ()
    Public Property シリーズ As シリーズ
    Public Property RD利用者c As RD利用者2()
End Class
