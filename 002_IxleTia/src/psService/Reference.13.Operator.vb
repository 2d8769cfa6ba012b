Imports System.Runtime.Serialization

Namespace psService

    ''' <summary>The user's members that ps運用ツール's renewal reads, as 管理者 has them.</summary>
    Partial Public Class 利用者
        <DataMember> Public Property 利用月数 As Integer?

        ''' <summary>A user registered under a PS利用権 grant carries its 利用月数.</summary>
        Public ReadOnly Property PS利用権有効 As Boolean
            Get
                Return 利用月数.HasValue
            End Get
        End Property
    End Class

End Namespace
