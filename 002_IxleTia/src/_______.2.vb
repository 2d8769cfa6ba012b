' Holds one record pairing a 大学生協 name with its 事業連合 and 都道府県 strings.
Option Explicit On
Public Class 大学生協リスト
    Public Sub New(ByVal _大学生協 As String, ByVal _都道府県 As String, ByVal _事業連合 As String)
        大学生協 = _大学生協
        事業連合 = _事業連合
        都道府県 = _都道府県

    End Sub
    Public Property 大学生協 As String
    Public Property 事業連合 As String
    Public Property 都道府県 As String
End Class
