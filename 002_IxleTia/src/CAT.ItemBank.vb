''' <summary>CAT試験で出題できるアイテムの集まり</summary>
Public Class ItemBank
    Public ReadOnly Property items As List(Of DalrorioCloudService.アイテム)

    Public Sub New(ByVal _items As IEnumerable(Of DalrorioCloudService.アイテム))
        ' ToList takes a snapshot list; the アイテム objects themselves are still the caller's.
        items = _items.ToList
    End Sub

    Public ReadOnly Property Size As Integer
        Get
            Return items.Count
        End Get
    End Property

    ''' <summary>
    ''' Zero-based index into items; anything outside 0 to Size-1 throws.
    ''' </summary>
    Public Function getItem(ByVal i As Integer) As DalrorioCloudService.アイテム
        Return items(i)
    End Function
End Class

''' <summary>CAT試験の解答記録（問題IDと反応 1=正解 0=不正解、解答順）</summary>
Public Class RecordResponse
    ''' <summary>
    ''' Entries stay in answer order, so index n is the (n+1)th answer.
    ''' </summary>
    Public ReadOnly Property items As New List(Of KeyValuePair(Of String, Double))

    Public Sub Add(ByVal ID As String, ByVal response As Double)
        items.Add(New KeyValuePair(Of String, Double)(ID, response))
    End Sub

    ''' <summary>この問題IDが既に解答済みか</summary>
    Public Function isID(ByVal ID As String) As Boolean
        ' Linear scan over every answer so far, comparing IDs as strings.
        Return items.Any(Function(x) x.Key = ID)
    End Function
End Class
