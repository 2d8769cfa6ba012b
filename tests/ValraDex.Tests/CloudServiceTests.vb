Imports System.ServiceModel
Imports ValraDex.DalrorioCloudService

''' <summary>
''' ValraDex's cloud-service client (UpdateSystemModule.Service, endpoint from ValraDex's App.config,
''' called through ServiceClientRun as Update.vb does) against stubs/DalrorioCloudServer, started
''' before the tests. Each test uses its own subject, so data left by earlier runs does not matter.
''' </summary>
Public Class CloudServiceTests

    Private ReadOnly 科目ID As String = "T" & Guid.NewGuid().ToString("N")

    <Fact>
    Public Sub 問題データを登録して取得()
        Dim sc As New ServiceClientRun
        sc.RunFunc1(AddressOf Service.AddRange問題, {New 問題 With {.科目ID = 科目ID, .問題ID = 1, .問題文 = "表を作成する"}, New 問題 With {.科目ID = 科目ID, .問題ID = 2}})
        sc.RunFunc1(AddressOf Service.AddRange学習分野, {New 学習分野 With {.科目ID = 科目ID, .学習分野ID = 3}})
        sc.RunSub2(AddressOf Service.Clear問題, 科目ID, 2)

        Dim qd = sc.RunFunc1(AddressOf Service.GetQuestionData, 科目ID)
        Assert.Equal("表を作成する", qd.問題.Single().問題文)
        Assert.Equal(3, qd.学習分野.Single().学習分野ID)
        Assert.Empty(qd.設問)
    End Sub

    <Fact>
    Public Sub 同期時刻より後のアップデートだけ()
        Dim sc As New ServiceClientRun
        Dim 先 = sc.RunFunc1(AddressOf Service.AddRangeアップデート, {New アップデート With {.科目ID = 科目ID, .アップデート区分 = UpdateType.QuestionData, .自動アップデート = True}})
        Dim 後 = sc.RunFunc1(AddressOf Service.AddRangeアップデート, {New アップデート With {.科目ID = 科目ID, .アップデート区分 = UpdateType.QuestionData, .自動アップデート = True},
                                                                    New アップデート With {.科目ID = 科目ID, .アップデート区分 = UpdateType.SubjectData}})
        Dim 同期時刻 = 先(0).アップデート時刻

        Dim ap = sc.RunFunc3(AddressOf Service.Getアップデート, UpdateType.QuestionData, 科目ID, 同期時刻)
        Assert.Equal({後(0).アップデートID}, ap.Select(Function(x) x.アップデートID))
        Assert.Equal(2, sc.RunFunc3(AddressOf Service.Getアップデート, UpdateType.QuestionData, 科目ID, CType(Nothing, Date?)).Length)

        ' 自動アップデート lists only updates marked for it, per subject and its sync time.
        Dim auto = sc.RunFunc1(AddressOf Service.Get自動アップデート, New Dictionary(Of String, Date?) From {{科目ID, 同期時刻}})
        Assert.Equal({後(0).アップデートID}, auto.Select(Function(x) x.アップデートID))
    End Sub

    <Fact>
    Public Sub ライセンスの照会は拒否()
        Dim ex = Assert.Throws(Of FaultException)(Function() Service.GetシリアルByシリアルNO("dalrorio", "YOUR_PASSWORD", "ABCDE12345"))
        Assert.Equal("LicenceRefused", ex.Code.Name)
    End Sub

End Class
