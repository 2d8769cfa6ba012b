''' <summary>
''' Slides of one question. List holds key wrappers, while DalrorioCloudObjs is the shared array for
''' every question.
''' </summary>
Public Class 問題スライドc
    Inherits CollectionBase

    ''' <summary>
    ''' The parent's 問題ID selects which shared records belong here and which the RemoveAll methods
    ''' delete.
    ''' </summary>
    Dim m_Parent As IxleTia.問題
    Dim m_Current問題スライド As 問題スライド
    Private Sub New()
    End Sub

    Public Sub New(ByVal Parent As 問題)
        m_Parent = Parent

        ' Builds one key-only wrapper per shared record whose 問題ID matches, in array order.
        For Each データ As DalrorioCloudService.問題スライド In Me.DalrorioCloudObjs.Where(Function(x) x.問題ID = Parent.問題ID)
            List.Add(New 問題スライド(New Object() {データ.問題ID, データ.問題スライドID}))
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal ID As Integer) As 問題スライド
        Get
            ' Indexes by list position, not by 問題スライドID.
            Return DirectCast(List(ID), 問題スライド)
        End Get
    End Property

    Public Sub SetCurrent問題スライド(ByVal 問題スライドID As Integer)
        ' Becomes Nothing when no slide in the list has that ID.
        m_Current問題スライド = Me.FindBy問題スライドID(問題スライドID)
    End Sub
    Public ReadOnly Property Current問題スライド As 問題スライド
        Get
            Return m_Current問題スライド
        End Get
    End Property

    Public Property DalrorioCloudObjs As DalrorioCloudService.問題スライド()
        Get
            ' Reads and replaces the array shared by every question, not a filtered copy.
            Return Dalrorio.DalrorioCloudQuestionData.問題スライド
        End Get
        Set(value As DalrorioCloudService.問題スライド())
            Dalrorio.DalrorioCloudQuestionData.問題スライド = value
        End Set
    End Property

    ''' <summary>
    ''' Keys(0) is the question ID and Keys(1) the slide ID. The record takes 科目ID from the current
    ''' subject and the data is serialized before the wrapper is listed. The wrapper keeps the
    ''' caller's Keys array.
    ''' </summary>
    Public Function Add(ByVal Keys() As Object) As 問題スライド
        Dim DalrorioCloudNewObj As New DalrorioCloudService.問題スライド
        DalrorioCloudNewObj.科目ID = Dalrorio.科目.科目ID
        DalrorioCloudNewObj.問題ID = Keys(0)
        DalrorioCloudNewObj.問題スライドID = Keys(1)

        Call 配列の末尾に値を追加(DalrorioCloudObjs, DalrorioCloudNewObj)
        Call Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()

        Dim 新しい問題スライド As New 問題スライド(Keys)
        List.Add(新しい問題スライド)
        Return 新しい問題スライド
    End Function

    Private Overloads Sub Remove(ByVal ID As Integer)
        ' Valid positions run from 0 to Count-1.
        If ID > Count - 1 Or ID < 0 Then Throw New System.ArgumentException("このIDはありません")
        List.RemoveAt(ID)
    End Sub

    ''' <summary>
    ''' Clears the matching slide's areas before dropping its wrapper. The shared-array deletion and
    ''' serialization run even if no wrapper matched.
    ''' </summary>
    Public Overloads Sub Remove(ByVal Keys() As Object)
        Dim ID As Integer
        For ID = 0 To List.Count - 1
            Dim 問題スライド As 問題スライド = List.Item(ID)
            If 問題スライド.問題ID = Keys(0) AndAlso _
                問題スライド.問題スライドID = Keys(1) Then
                問題スライド.問題エリアc.RemoveAll()
                Me.Remove(ID)
                Exit For
            End If
        Next

        ' Every record matching both keys is removed, not only the first.
        Call 配列の指定要素を削除(DalrorioCloudObjs, Function(x) x.問題ID = Keys(0) AndAlso x.問題スライドID = Keys(1))
        Call Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public Overloads Sub RemoveAll()
        ' Child areas are removed while the wrappers are still listed, since each one reaches its
        ' areas through its wrapper.
        For Each 問題スライド As 問題スライド In List
            問題スライド.問題エリアc.RemoveAll()
        Next

        Call 配列の指定要素を削除(DalrorioCloudObjs, Function(x) x.問題ID = m_Parent.問題ID)

        Call Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
        List.Clear()
    End Sub

    ''' <summary>
    ''' Unlike Add, this neither serializes nor checks for duplicates. It also overwrites 問題ID on
    ''' the caller's input records before copying them.
    ''' </summary>
    Public Sub 関連Add(ByVal dt科目データ() As DalrorioCloudService.問題スライド, ByVal 関連問題ID As Integer)
        For Each 科目データ As DalrorioCloudService.問題スライド In dt科目データ
            Dim 関連問題スライドID As Integer = 関連問題ID
            科目データ.問題ID = 関連問題スライドID

            Dim DalrorioCloudNewObj As New DalrorioCloudService.問題スライド
            プロパティ値をコピーする(DalrorioCloudNewObj, 科目データ)
            Call 配列の先頭に値を追加(DalrorioCloudObjs, DalrorioCloudNewObj)

            Dim Keys() As Object = {関連問題スライドID, 科目データ.問題スライドID}
            List.Add(New 問題スライド(Keys))
        Next

    End Sub

    Public Sub 関連RemoveAll()
        ' Follows RemoveAll's order but uses the areas' 関連RemoveAll and skips serialization.
        For Each 問題スライド As 問題スライド In List
            問題スライド.問題エリアc.関連RemoveAll()
        Next

        Call 配列の指定要素を削除(DalrorioCloudObjs, Function(x) x.問題ID = m_Parent.問題ID)

        List.Clear()
    End Sub

    Public Function Find(ByVal Keys() As Object) As 問題スライド
        ' Linear scan that returns the first match, or Nothing.
        For Each 問題スライド As 問題スライド In List
            If 問題スライド.問題ID = Keys(0) AndAlso 問題スライド.問題スライドID = Keys(1) Then
                Return 問題スライド
            End If
        Next
        Return Nothing
    End Function

    Public Function FindBy問題スライドID(ByVal 問題スライドID As Integer) As 問題スライド
        For Each 問題スライド As 問題スライド In List
            ' Only the slide ID is compared, because the list holds slides of a single question.
            If 問題スライド.問題スライドID = 問題スライドID Then
                Return 問題スライド
            End If
        Next
        Return Nothing
    End Function


End Class
