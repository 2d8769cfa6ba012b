' Adds a スクール名 string property to the partial 利用者管理者登録ログ class.
Namespace psService
Partial Public Class 利用者管理者登録ログ
    Public Property スクール名 As String
End Class
End Namespace
