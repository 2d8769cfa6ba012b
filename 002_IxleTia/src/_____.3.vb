''' <summary>
''' Wraps a key triple (question ID, slide ID, area ID) and resolves it on every access to the
''' matching record in the shared Dalrorio.DalrorioCloudQuestionData.問題エリア array. Setters write
''' straight into that record and also update the key so later lookups still match it. 更新 serializes
''' the whole shared data set, and Location and Size parse エリア as comma-separated numbers.
''' </summary>
Public Class 問題エリア
    Dim m_Keys() As Object
    Private Sub New()
    End Sub
    Public Sub New(ByVal Keys() As Object)
        m_Keys = Keys
    End Sub


    Public Sub 更新()
        Call Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.問題エリア
        Get
            ' The query runs again on every read. If no record matches the keys, FirstOrDefault
            ' returns Nothing, and every getter and setter below then throws
            ' NullReferenceException.
            Return (From x In Dalrorio.DalrorioCloudQuestionData.問題エリア
                   Where x.問題ID = m_Keys(0) AndAlso _
                 x.問題スライドID = m_Keys(1) AndAlso _
                 x.問題エリアID = m_Keys(2)).FirstOrDefault
        End Get
    End Property

    Public Property 問題ID As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
        Set(value As Integer)
            ' The record is located with the old key first and the key is changed afterwards; in
            ' the reverse order the lookup would miss. The key array is the one passed to the
            ' constructor, so the caller sees this change too.
            Me.DalrorioCloudObj.問題ID = value
            m_Keys(0) = value
        End Set
    End Property
    Public Property 問題スライドID As Integer
        Get
            Return DalrorioCloudObj.問題スライドID
        End Get
        Set(value As Integer)
            Me.DalrorioCloudObj.問題スライドID = value
            m_Keys(1) = value
        End Set
    End Property
    Public Property 問題エリアID As String
        Get
            Return DalrorioCloudObj.問題エリアID
        End Get
        Set(value As String)
            Me.DalrorioCloudObj.問題エリアID = value
            m_Keys(2) = value
        End Set
    End Property
    Public Property エリア As String
        Get
            Return DalrorioCloudObj.エリア
        End Get
        Set(value As String)
            Me.DalrorioCloudObj.エリア = value
        End Set
    End Property

    Public ReadOnly Property Location As Point
        Get
            ' An empty or Nothing エリア compares equal to "" in VB, and Return Nothing gives the
            ' default Point (0,0).
            If Me.エリア = "" Then
                Return Nothing
            Else
                ' For example, "10,20,30,40" yields Point(10,20) here and Size(30,40) below. A
                ' value with fewer parts throws IndexOutOfRangeException.
                Dim 座標() As String = Me.エリア.Split(",")
                Return New Point(座標(0), 座標(1))
            End If
        End Get
    End Property
    Public ReadOnly Property Size As Size
        Get
            If Me.エリア = "" Then
                Return Nothing
            Else
                Dim 座標() As String = Me.エリア.Split(",")
                Return New Size(座標(2), 座標(3))
            End If
        End Get
    End Property
End Class
