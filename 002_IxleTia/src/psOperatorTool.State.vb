' ps運用ツール (operator tool): the school's lists it keeps in its Shared fields, as the callers read them.
Partial Public Class ps運用ツール

    Public Shared Property 管理者c As psService.管理者()
        Get
            Return _管理者c
        End Get
        Set(value As psService.管理者())
            _管理者c = value
        End Set
    End Property

    Public Shared Property コース管理者c As psService.コース管理者()
        Get
            Return _コース管理者c
        End Get
        Set(value As psService.コース管理者())
            _コース管理者c = value
        End Set
    End Property

    Public Shared Property 学部c As psService.学部()
        Get
            Return _学部c
        End Get
        Set(value As psService.学部())
            _学部c = value
        End Set
    End Property

    ''' <summary>The server's time as last read (DateTime.MinValue before).</summary>
    Public Shared Property ServerTime As DateTime
        Get
            Return _ServerTime
        End Get
        Set(value As DateTime)
            _ServerTime = value
        End Set
    End Property

    ''' <summary>The twin of 既定の管理者新規作成 for a user.</summary>
    Public Shared Function 既定の利用者新規作成(ByVal スクールID As String, ByVal 利用者ログインID As String) As psService.利用者
        Dim 利用者 As New psService.利用者
        利用者.スクールID = スクールID
        利用者.登録日 = Date.UtcNow
        利用者.利用者ログインID = 利用者ログインID
        利用者.利用者名 = "利用者" + Format(Now, "yyyyMMdd")
        利用者.利用者パスワード = ""
        Return 利用者
    End Function

End Class
