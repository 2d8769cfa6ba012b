' The cloud service's item-bank operations (part of the small working replacement, see Program.vb): the
' CAT research item bank (ps研究開発_アイテムバンク) adds, updates and deletes items (アイテム), keyed by
' 科目ID and 問題ID, in アイテム.xml.
Imports System.ServiceModel
Imports DalrorioCloudServer.DalrorioCloudService

Partial Public Class CloudService

    Private Shared Function 同じアイテム(x As アイテム, y As アイテム) As Boolean
        Return x.科目ID = y.科目ID AndAlso x.問題ID = y.問題ID
    End Function

    <OperationContract> Public Function AddRangeアイテム(NID As String, NPWD As String, アイテム As アイテム()) As アイテム()
        Return 追加(NID, NPWD, アイテム)
    End Function

    <OperationContract> Public Sub UpdateRangeアイテム(NID As String, NPWD As String, アイテム As アイテム())
        ログイン(NID, NPWD)
        書く(読む(Of アイテム)().Select(Function(x) If(アイテム.FirstOrDefault(Function(y) 同じアイテム(x, y)), x)).ToArray)
    End Sub

    <OperationContract> Public Sub DeleteRangeアイテム(NID As String, NPWD As String, アイテム As アイテム())
        ログイン(NID, NPWD)
        書く(読む(Of アイテム)().Where(Function(x) Not アイテム.Any(Function(y) 同じアイテム(x, y))).ToArray)
    End Sub
End Class
