' Part of the cloud-service replacement (see Program.vb): the licence operations the activation
' (アクティベイト) calls that Program.vb lacks. Like the others there, each refuses.
Imports System.ServiceModel
Imports DalrorioCloudServer.DalrorioCloudService

Partial Public Class CloudService
    <OperationContract> Public Function Add認証(NID As String, NPWD As String, 認証 As 認証) As 認証
        Throw ライセンス拒否(NID, NPWD)
    End Function
End Class
