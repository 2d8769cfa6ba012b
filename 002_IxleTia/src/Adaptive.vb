''' <summary>
''' Chooses the next item for an adaptive test by scanning the whole item bank against the stored
''' theta. Only items whose ID gives False from recordResponse.isID are eligible, and the eligible
''' item with the largest GetInfo(theta) is returned.
''' </summary>
Public Class Adaptive

    Dim itembank As ItemBank
    Dim theta As Double = 0.0
    Dim recordResponse As New RecordResponse
    Public Sub New(ByVal _itembank As ItemBank, ByVal th As Double, ByVal _recourdResponse As RecordResponse)
        itembank = _itembank
        theta = th
        recordResponse = _recourdResponse
    End Sub

    Public Function cal() As DalrorioCloudService.アイテム
        Dim max As DalrorioCloudService.アイテム = Nothing
        For i As Integer = 0 To itembank.Size - 1
            ' The first eligible item seeds max so the comparison below has a value; if every item
            ' is excluded or the bank is empty, Nothing is returned.
            If recordResponse.isID(CStr(itembank.getItem(i).問題ID)) = False AndAlso max Is Nothing Then
                max = itembank.getItem(i)
            End If
            ' Strict greater-than keeps the earliest item on ties.
            If recordResponse.isID(CStr(itembank.getItem(i).問題ID)) = False AndAlso itembank.getItem(i).GetInfo(theta) > max.GetInfo(theta) Then
                max = itembank.getItem(i)
            End If
        Next
        Return max
    End Function

End Class
