' Part of the cloud-service replacement (see Program.vb): the operations of the staff screen
' アップデートと同期 (Dalrorio.exe), which lists every registered update and changes or deletes them.
Imports System.ServiceModel
Imports DalrorioCloudServer.DalrorioCloudService

Partial Public Class CloudService

    ' The updates of the given subjects ("" = the programme).
    <OperationContract> Public Function GetアップデートAll(NID As String, NPWD As String, 科目ID As String()) As アップデート()
        ログイン(NID, NPWD)
        Return 読む(Of アップデート)().Where(Function(x) 科目ID.Contains(If(x.科目ID, ""))).ToArray
    End Function

    ' Each given update replaces the stored one of the same アップデートID.
    <OperationContract> Public Sub UpdateRangeアップデート(NID As String, NPWD As String, アップデート As アップデート())
        ログイン(NID, NPWD)
        書く(読む(Of アップデート)().Select(Function(x) If(アップデート.FirstOrDefault(Function(y) y.アップデートID = x.アップデートID), x)).ToArray)
    End Sub

    <OperationContract> Public Sub DeleteRangeアップデート(NID As String, NPWD As String, アップデートc As アップデート())
        ログイン(NID, NPWD)
        Dim ids = アップデートc.Select(Function(x) x.アップデートID).ToArray
        書く(読む(Of アップデート)().Where(Function(x) Not ids.Contains(x.アップデートID)).ToArray)
    End Sub
End Class
