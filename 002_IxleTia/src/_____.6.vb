''' <summary>
''' Exposes one evaluation-task record from the shared cloud question data, found by a skill ID and
''' task ID key pair. Each property repeats the lookup, so reads and writes act directly on the
''' shared record, and 更新 then saves them through serialization.
''' </summary>
Public Class 評価タスク

    Private m_Keys() As Object

    Private Sub New()
    End Sub
    ''' <summary>
    ''' Keys(0) is matched as the skill ID and Keys(1) as the task ID.
    ''' </summary>
    Public Sub New(ByVal Keys() As Object)
        m_Keys = Keys
    End Sub

    Public Sub 更新()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.評価タスク
        Get
            ' FirstOrDefault gives Nothing when no record matches, so the properties below would
            ' then throw.
            Return Dalrorio.DalrorioCloudQuestionData.評価タスク.Where(Function(x) x.評価スキルID = m_Keys(0) AndAlso x.評価タスクID = m_Keys(1)).FirstOrDefault
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' For example, task "A" under skill "B" gives "A ( B )".
        Return 評価タスク名 & " ( " & 評価スキル名 & " )"
    End Function

#Region "DalrorioCloud格納データプロパティ"

    Public Property 評価スキルID As Integer
        Get
            Return DalrorioCloudObj.評価スキルID
        End Get
        Set(ByVal value As Integer)
            DalrorioCloudObj.評価スキルID = value
        End Set
    End Property

    Public Property 評価タスクID As Integer
        Get
            Return DalrorioCloudObj.評価タスクID
        End Get
        Set(ByVal value As Integer)
            DalrorioCloudObj.評価タスクID = value
        End Set
    End Property

    Public ReadOnly Property 評価スキル名 As String
        Get
            Return Dalrorio.評価スキルc.FindBy評価スキルID(評価スキルID).評価スキル名
        End Get
    End Property

    Public Property 評価タスク名 As String
        Get
            Return DalrorioCloudObj.評価タスク名
        End Get
        Set(ByVal value As String)
            DalrorioCloudObj.評価タスク名 = value
        End Set
    End Property

#End Region

End Class
