''' <summary>
''' Pairs two strings, 高校 and 都道府県, which the constructor sets together and callers can change
''' afterwards.
''' </summary>
Public Class 高校リスト
    Public Property 高校 As String
    Public Property 都道府県 As String

    Public Sub New(ByVal _高校 As String, ByVal _都道府県 As String)
        高校 = _高校
        都道府県 = _都道府県
    End Sub
End Class
