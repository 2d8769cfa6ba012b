' The premium server's clock check (part of the small working replacement, see PremiumServer.vb): the client's
' readings of its clock come in, the server adds its own readings of this machine's clock (the _WCF fields), keeps
' the pair (Azure時刻検証.xml) and returns it.
Partial Public Class PremiumService

    Public Function AddAzure時刻検証(NID As String, NPWD As String, Azure時刻検証 As Azure時刻検証) As Azure時刻検証 Implements IServiceCalled.AddAzure時刻検証
        Login(NID, NPWD)
        Dim 今 = Date.Now
        Azure時刻検証.Now_WCF = 今
        Azure時刻検証.NowToLocalTime_WCF = 今.ToLocalTime
        Azure時刻検証.NowToUniversalTime_WCF = 今.ToUniversalTime
        Return Add({Azure時刻検証}, Function(x) x.ID, Sub(x, n) x.ID = n)(0)
    End Function

    Public Function AddAzure時刻検証Async(NID As String, NPWD As String, Azure時刻検証 As Azure時刻検証) As Task(Of Azure時刻検証) Implements IServiceCalled.AddAzure時刻検証Async
        Return Task.FromResult(AddAzure時刻検証(NID, NPWD, Azure時刻検証))
    End Function

End Class
