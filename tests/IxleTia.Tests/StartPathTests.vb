Imports System.Reflection
Imports IxleTia
Imports IxleTia.psService

''' <summary>
''' Start-up job J2: Dalrorio.exe UserUpload registers the users of the CSV named by UserUploadFile in
''' the premium service (the replacement services.sh starts) and logs each row in AdminData\UserUploadLog.
''' </summary>
Public Class StartPathTests

    <Fact>
    Public Sub UserUploadは利用者を追加し更新しエラーをログに残す()
        Dim sc As New ServiceClientRun
        ' Builds an unused school ID: "11", the next school number padded to three digits, then
        ' "001". If GetMaxSchoolID returns 8, the ID is "11009001".
        Dim id = "11" & Format(sc.RunFunc(Of Integer)(AddressOf psApp.Service.GetMaxSchoolID) + 1, "000") & "001"
        sc.RunFunc1(Of スクール, スクール)(AddressOf psApp.Service.AddSchool, New スクール With {.スクールID = id, .スクール名 = "アップロード校"})
        Dim csv = Path.GetTempFileName
        ' Row 2 adds u1. Row 3 repeats u1 with a new name and password, so it must update rather
        ' than add. Row 4 names a school that does not exist.
        File.WriteAllLines(csv, {"スクールID,ログインID,利用者名,パスワード", id & ",u1,一郎,p1", id & ",u1,一郎改,p2", "nosuch,u9,九郎,p9"})
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "UserUploadFile", csv)
        ' Turned off so that Main can run inside the test process.
        Dalrorio.ナレロー二重起動チェックを無効にする = True

        ' Main is looked up whatever its visibility and called with the UserUpload argument, as a
        ' start from the command line would be.
        GetType(Dalrorio).Assembly.GetType("IxleTia.StartUp").GetMethod("Main", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).
            Invoke(Nothing, {New String() {"UserUpload"}})

        Dim u = sc.RunFunc2(Of String, String(), 利用者())(AddressOf psApp.Service.GetUsersByLoginID, id, {"u1"})
        Assert.Equal({"一郎改"}, u.Select(Function(x) x.利用者名))
        Assert.Equal("p2", u(0).利用者パスワード)
        ' Log files sort by name, and the last one is taken as this run's log.
        Dim log = Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.UserUploadLog)).OrderBy(Function(x) x).Last
        Dim lines = File.ReadAllLines(log)
        Assert.Contains(lines, Function(x) x.StartsWith("2行目") AndAlso x.EndsWith("追加しました"))
        Assert.Contains(lines, Function(x) x.StartsWith("3行目") AndAlso x.EndsWith("更新しました"))
        Assert.Contains(lines, Function(x) x.StartsWith("4行目") AndAlso x.Contains("スクールがありません"))
    End Sub

End Class
