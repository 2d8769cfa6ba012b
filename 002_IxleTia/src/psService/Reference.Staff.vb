Imports System.Runtime.Serialization

Namespace psService

    ''' <summary>
    ''' What the premium login sends with アクセスログイン and the access-management screens list: the school,
    ''' who logged in and as what, and when the session began and ended.
    ''' </summary>
    Partial Public Class アクセス
        <DataMember> Public Property スクールID As String
        <DataMember> Public Property ログインID As String
        <DataMember> Public Property ログイン名 As String
        ''' <summary>ログイン区分 as text: 利用者, 管理者, メイン運用者.</summary>
        <DataMember> Public Property ログイン区分 As String
        <DataMember> Public Property ログイン時刻 As Date?
        <DataMember> Public Property ログアウト時刻 As Date?
        <DataMember> Public Property ProgramVersion As String
    End Class

End Namespace
