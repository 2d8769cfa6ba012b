''' <summary>
''' Represents a subject whose items come from the cloud: アイテムc filters the parent's combined item
''' list, Parent.統合アイテムc, down to the entries whose 科目ID equals this subject's own 科目ID.
''' </summary>
Public Class クラウドCAT科目
    Inherits クラウド科目

    Public Sub New(_科目ID As String, _クラウド科目区分 As クラウド科目区分, _Parent As DalrorioCloudManager)
        MyBase.New(_科目ID, _クラウド科目区分, _Parent)
    End Sub

    Public ReadOnly Property アイテムをダウンロードする科目ID As String
        Get
            Return 科目ID
        End Get
    End Property

    Public ReadOnly Property アイテムc As DalrorioCloudService.アイテム()
        Get
            Return Parent.統合アイテムc.Where(Function(x) x.科目ID = アイテムをダウンロードする科目ID).ToArray
        End Get
    End Property
End Class
