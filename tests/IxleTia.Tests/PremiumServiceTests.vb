Imports System.ServiceModel
Imports IxleTia.psService
Imports Xunit

''' <summary>
''' The premium service through psApp.Service and ServiceClientRun, against the replacement
''' (stubs/PremiumServer) that services.sh starts on 127.0.0.1:18081.
''' </summary>
Public Class PremiumServiceTests

    ''' <summary>The login-ID checks use the Task forms, as ps新規登録管理者/利用者 do.</summary>
    <Fact>
    Public Async Function スクールと管理者と利用者を登録してログインIDで読み戻す() As Task
        Dim sc As New ServiceClientRun
        ' The ID is "11", the current highest school ID plus one in three digits, then "001"; a
        ' highest ID of 4 gives "11005001", so each run registers a new school.
        Dim id = "11" & Format(sc.RunFunc(Of Integer)(AddressOf psApp.Service.GetMaxSchoolID) + 1, "000") & "001"
        sc.RunFunc1(Of スクール, スクール)(AddressOf psApp.Service.AddSchool, New スクール With {.スクールID = id, .スクール名 = "テスト校"})
        ' The returned administrator carries the 管理者ID the server assigned, which the login-ID
        ' lookup below must match.
        Dim admin = sc.RunFunc1(Of 管理者, 管理者)(AddressOf psApp.Service.AddAdministratorReturn,
            New 管理者 With {.スクールID = id, .管理者ログインID = "admin", .管理者名 = "先生", .管理者区分 = 0})
        ' users(1) is u2, and its server-assigned 利用者ID is what the lookup by login ID must
        ' return.
        Dim users = sc.RunFunc1(Of 利用者(), 利用者())(AddressOf psApp.Service.AddUsersReturn,
            {New 利用者 With {.スクールID = id, .利用者ログインID = "u1", .利用者名 = "一郎"},
             New 利用者 With {.スクールID = id, .利用者ログインID = "u2", .利用者名 = "二郎"}})

        Assert.Equal("テスト校", sc.RunFunc1(Of String, スクール)(AddressOf psApp.Service.GetSchool, id).スクール名)
        ' Only u2 is asked for, so exactly one ID is expected back.
        Dim found = sc.RunFunc2(Of String, String(), 利用者())(AddressOf psApp.Service.GetUsersByLoginID, id, {"u2"})
        Assert.Equal({users(1).利用者ID}, found.Select(Function(x) x.利用者ID))
        Assert.Equal("二郎", found(0).利用者名)
        ' The result is Integer?, so an unknown login ID comes back as Nothing, as the last
        ' assertion expects.
        Dim adminID = Await sc.RunFunc2Async(Of String, String, Integer?)(AddressOf psApp.Service.GetAdminIDByLoginIDAsync, id, "admin")
        Assert.Equal(admin.管理者ID, adminID)
        Assert.Equal("先生", sc.RunFunc1(Of Integer, 管理者)(AddressOf psApp.Service.GetAdministratorByAdminID, adminID.Value).管理者名)
        Assert.Null(Await sc.RunFunc2Async(Of String, String, Integer?)(AddressOf psApp.Service.GetUserIDByLoginIDAsync, id, "nobody"))
    End Function

    ''' <summary>The fault code that ServiceClientBase.CatchFaultException matches on (it then ends the program).</summary>
    <Fact>
    Public Sub 違うサービスアカウントはLoginException()
        ' Called directly, without ServiceClientRun, so the FaultException reaches the test
        ' instead of ending the program.
        Dim ex = Assert.Throws(Of FaultException)(Sub() psApp.Service.GetSchool("dalrorio", "wrong", "11001001"))
        Assert.Equal("LoginException", ex.Code.Name)
    End Sub

End Class
