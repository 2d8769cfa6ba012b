' Compile-only stand-ins, in the premium server alone, for the client classes that the client-side
' helpers inside the linked contract files name (CommonCode helpers, psApp and ps管理ツール state).
' The server never runs those helpers: the serializer reads and writes data members only.
Public Class CommonCode
    Public Shared Function DataContract非シリアル化FromString(Of T)(ByVal s As String) As T
        Throw New NotSupportedException
    End Function
    Public Shared Function GetResourceString(ByVal name As String, Optional ByVal baseName As String = "") As String
        Throw New NotSupportedException
    End Function
    Public Shared Function NothingToAnyValue(Of T)(ByVal value As Object, ByVal other As T) As T
        Throw New NotSupportedException
    End Function
    Public Shared Sub 配列の末尾に値を追加(Of T)(ByRef items() As T, ParamArray values() As T)
        Throw New NotSupportedException
    End Sub
End Class

Public Class psApp
    Public Shared ログイン区分 As ログイン区分
    Public Shared 学習計画c As psService.学習計画(), クリアc As psService.クリア()
    Public Shared ポイントサマリー科目c As Dictionary(Of String, psService.ポイントサマリー())
End Class

Public Class ps管理ツール
    Public Shared 学習計画c As psService.学習計画(), クリアc As psService.クリア()
    Public Shared ポイントサマリー科目c As Dictionary(Of String, psService.ポイントサマリー())
End Class
