''' <summary>
''' Holds the 設問判定 wrappers for one 設問 and keeps them in step with the shared 設問判定 array in the
''' question data. The constructor wraps every record whose 問題ID and 設問ID match the parent; Add,
''' Remove and RemoveAll change both that array and this list and then serialize, while the 関連
''' methods change them without serializing. Removing a judgement first removes its child criteria
''' through 設問基準c.RemoveAll. The current item is kept only as a key array and resolved through Find
''' each time it is read.
''' </summary>
Public Class 設問判定c
    Inherits CollectionBase
    Private m_CurrentObjectKeys() As Object
    Private m_Parent As 設問
    Private Sub New()
    End Sub
    Public Sub New(ByVal Parent As 設問)
        m_Parent = Parent
        For Each i In DalrorioCloudObjs.Where(Function(x) x.問題ID = Parent.問題ID AndAlso x.設問ID = Parent.設問ID)
            List.Add(New 設問判定(New Object() {i.問題ID, i.設問ID, i.設問判定ID}))
        Next
    End Sub
    Public ReadOnly Property CurrentObject() As 設問判定
        Get
            If m_CurrentObjectKeys Is Nothing Then Return Nothing
            ' Returns Nothing when the stored keys no longer match any item in the list.
            Return Find(m_CurrentObjectKeys)
        End Get
    End Property
    Public Property DalrorioCloudObjs As DalrorioCloudService.設問判定()
        Get
            Return DalrorioCloudQuestionData.設問判定
        End Get
        Set(value As DalrorioCloudService.設問判定())
            DalrorioCloudQuestionData.設問判定 = value
        End Set
    End Property
    Default Public ReadOnly Property Item(ID As Integer) As 設問判定
        Get
            ' ID is a position in the list, not a 設問判定ID.
            Return List(ID)
        End Get
    End Property

    Public Sub SetCurrent(ByVal Keys() As Object)
        m_CurrentObjectKeys = Keys
    End Sub

    '設問判定を追加します。問題名は自動的に追加されます
    Public Function Add() As 設問判定
        ' The parent's keys are read now, so the new record belongs to the parent's current 問題ID
        ' and 設問ID.
        Dim Keys() As Object = {m_Parent.問題ID, m_Parent.設問ID, 新規ID取得()}

        Dim 設問データ As New DalrorioCloudService.設問判定()
        設問データ.科目ID = Dalrorio.科目.科目ID
        設問データ.問題ID = Keys(0)
        設問データ.設問ID = Keys(1)
        設問データ.設問判定ID = Keys(2)

        DalrorioCloudObjs.配列の末尾に値を追加(設問データ)
        ' The record is appended and serialized before the wrapper is made, so the wrapper's
        ' lookup can find it.
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()

        Dim Result As New 設問判定(Keys)
        List.Add(Result)
        Return Result
    End Function

    Public Function 新規ID取得() As Integer
        ' Returns 1 when the shared array is Nothing or the parent has no judgements yet.
        If DalrorioCloudObjs Is Nothing OrElse
           DalrorioCloudObjs.Where(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.設問ID = m_Parent.設問ID).Count = 0 Then Return 1
        ' Takes the highest sibling ID plus one, so existing IDs 1 and 3 give 4; gaps are not
        ' reused.
        Return DalrorioCloudObjs.Where(Function(x) x.問題ID = m_Parent.問題ID AndAlso
                                                x.設問ID = m_Parent.設問ID) _
                              .Select(Function(x) x.設問判定ID).Max + 1
    End Function

    Private Sub Remove(ByVal ID As Integer)
        If ID > Count - 1 Or ID < 0 Then Throw New ArgumentException("このIDはありません")
        List.RemoveAt(ID)
    End Sub

    Public Sub Remove(ByVal Keys() As Object)
        '#Box内の子要素も削除(コレクション,ID)
        For i As Integer = 0 To List.Count - 1
            With CType(List(i), 設問判定)
                ' Only the first matching wrapper is removed, and Exit For stops the loop before
                ' it indexes past the shortened list.
                If .問題ID = Keys(0) AndAlso .設問ID = Keys(1) AndAlso .設問判定ID = Keys(2) Then
                    .設問基準c.RemoveAll()
                    Remove(i)
                    Exit For
                End If
            End With
        Next

        ' Runs even if no wrapper matched, deleting every record with these keys from the shared
        ' array.
        DalrorioCloudObjs.配列の指定要素を削除(Function(x) x.問題ID = Keys(0) AndAlso x.設問ID = Keys(1) AndAlso x.設問判定ID = Keys(2))
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub


    Public Sub RemoveAll()
        ' Each judgement's criteria are removed before the judgement records themselves and the
        ' list are cleared.
        For Each 設問判定1 As 設問判定 In List
            設問判定1.設問基準c.RemoveAll()
        Next
        DalrorioCloudObjs.配列の指定要素を削除(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.設問ID = m_Parent.設問ID)
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        List.Clear()
    End Sub

    '＜関連問題用＞
    Public Sub 関連Add(ByVal dt科目データ() As DalrorioCloudService.設問判定, ByVal 関連問題ID As Integer)
        For Each i As DalrorioCloudService.設問判定 In dt科目データ
            ' Only records for this parent's 設問ID are copied; the source record's 問題ID is
            ' overwritten in place first, so the caller's array is changed too.
            If m_Parent.設問ID = i.設問ID Then
                Dim 関連問題ID_ As Integer = 関連問題ID
                i.問題ID = 関連問題ID_
                Dim dataNew As New DalrorioCloudService.設問判定()
                プロパティ値をコピーする(dataNew, i)
                DalrorioCloudObjs.配列の末尾に値を追加(dataNew)

                Dim Keys() As Object = {関連問題ID_, i.設問ID, i.設問判定ID}
                ' No serialization call is made here, unlike Add.
                List.Add(New 設問判定(Keys))
            End If
        Next
    End Sub

    Public Sub 関連RemoveAll()
        For Each 設問判定1 As 設問判定 In List
            設問判定1.設問基準c.関連RemoveAll()
        Next
        ' Like 関連Add, this changes the shared array without a serialization call.
        DalrorioCloudObjs.配列の指定要素を削除(Function(x) x.問題ID = m_Parent.問題ID AndAlso x.設問ID = m_Parent.設問ID)
        List.Clear()
    End Sub

    '検索関係
    '-------------------------------------------------------------------------
    Public Function Find(ByVal Keys() As Object) As 設問判定
        For Each 設問判定1 As 設問判定 In List
            If 設問判定1.問題ID = Keys(0) AndAlso 設問判定1.設問ID = Keys(1) AndAlso 設問判定1.設問判定ID = Keys(2) Then Return 設問判定1
        Next
        Return Nothing
    End Function

    '設問判定IDで検索する
    Public Function FindBy設問判定ID(ByVal 設問判定ID As Integer) As 設問判定
        ' Searches the parent's 設問判定c and matches 設問判定ID alone, ignoring 問題ID and 設問ID.
        For Each 設問判定1 As 設問判定 In m_Parent.設問判定c
            If 設問判定1.設問判定ID = 設問判定ID Then Return 設問判定1
        Next
        Return Nothing
    End Function
End Class
