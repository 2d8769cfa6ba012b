' Presents one evaluation-skill record from DalrorioCloudQuestionData.評価スキル, found again on every
' access by the single key in m_Keys(0). Property edits go into the shared record and are saved
' only through 更新. Its 評価タスクc collection is created on first use with this skill as owner.
Imports IxleTia.DalrorioCloudService

Public Class 評価スキル

    Private m_Keys() As Object
    Private m_評価タスクc As 評価タスクc
    Private Sub New()
    End Sub
    Public Sub New(Keys() As Object)
        m_Keys = Keys
    End Sub

    Public Sub 更新()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    Public ReadOnly Property DalrorioCloudObj() As DalrorioCloudService.評価スキル
        Get
            ' Returns Nothing when no record has this ID, so the properties below then throw.
            Return DalrorioCloudQuestionData.評価スキル.Where(Function(x) x.評価スキルID = m_Keys(0)).FirstOrDefault()
        End Get
    End Property

    Public Property 評価スキルID As Integer
        Get
            Return DalrorioCloudObj.評価スキルID
        End Get
        Set(value As Integer)
            DalrorioCloudObj.評価スキルID = value
        End Set
    End Property
    Public Property 評価スキル名 As String
        Get
            Return DalrorioCloudObj.評価スキル名
        End Get
        Set(value As String)
            DalrorioCloudObj.評価スキル名 = value
        End Set
    End Property

    Public Property 評価タスクc As 評価タスクc
        Get
            ' Built lazily with Me as owner; assigning Nothing makes the next read build a new
            ' one.
            If (m_評価タスクc Is Nothing) Then
                m_評価タスクc = New 評価タスクc(Me)
            End If
            Return m_評価タスクc
        End Get
        Set(value As 評価タスクc)
            m_評価タスクc = value
        End Set
    End Property
End Class
