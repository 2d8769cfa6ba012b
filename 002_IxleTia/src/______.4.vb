''' <summary>
''' Wraps a key pair (question ID, slide ID) and resolves it on each access to the matching record
''' in the shared 問題スライド array, writing changes back into that record and into the key. The slide's
''' area collection is created from this wrapper on first use.
''' </summary>
Public Class 問題スライド
    Dim m_Keys() As Object
    Dim m_問題エリアc As 問題エリアc

    Private Sub New()
    End Sub
    Public Sub New(ByVal Keys() As Object)
        m_Keys = Keys
    End Sub

    Public Sub 更新()
        Call Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.問題スライド
        Get
            Return (From x In Dalrorio.DalrorioCloudQuestionData.問題スライド
                    Where x.問題ID = m_Keys(0) AndAlso _
                        x.問題スライドID = m_Keys(1)).FirstOrDefault
        End Get
    End Property

    Public Property 問題ID As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
        Set(value As Integer)
            ' The record is found with the old key before the key itself changes, so the setter
            ' hits the right record.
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

    Public ReadOnly Property 問題エリアc As 問題エリアc
        Get
            ' The collection is created once per wrapper and cached, with this slide passed as its
            ' parent.
            If m_問題エリアc Is Nothing Then m_問題エリアc = New 問題エリアc(Me)
            Return m_問題エリアc
        End Get
    End Property
End Class
