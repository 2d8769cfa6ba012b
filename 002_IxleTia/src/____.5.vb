' Presents one question-setting record from DalrorioCloudQuestionData.設問設定 as a live view rather
' than a copy. The record is found again on every property access by matching 問題ID, 設問ID and
' 設問設定ID against the three entries of m_Keys. Edits go straight into the shared record and are
' persisted only when 更新 serializes the whole data set. The Office設定 named by Office設定ID is built
' once and cached, then driven by Setup, Remove and SetupRemove, each with its own stored argument
' string.
Imports IxleTia.DalrorioCloudService

Public Class 設問設定

    ''' <summary>
    ''' Holds 問題ID, 設問ID and 設問設定ID at indexes 0, 1 and 2; the array is the caller's own, so the key
    ''' setters also change it for the caller.
    ''' </summary>
    Private m_Keys() As Object
    Private m_Office設定 As Office設定
    ''' <summary>
    ''' Being private, it makes every instance start with a key array.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Sub New(Keys() As Object)
        m_Keys = Keys
    End Sub

    ''' <summary>
    ''' Serializes all question data, so unsaved edits on other records are written too.
    ''' </summary>
    Public Sub 更新()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub

    Public ReadOnly Property DalrorioCloudObj() As DalrorioCloudService.設問設定
        Get
            ' When nothing matches, FirstOrDefault gives Nothing and every property below fails
            ' with a NullReferenceException.
            Return DalrorioCloudQuestionData.設問設定.Where(Function(x) CBool(x.問題ID = m_Keys(0)) AndAlso CBool(x.設問ID = m_Keys(1)) AndAlso CBool(x.設問設定ID = m_Keys(2))).FirstOrDefault()
        End Get
    End Property

    Public Property 問題ID As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
        Set(value As Integer)
            ' The record is fetched with the old key before m_Keys changes; updating m_Keys first
            ' would look up the new value and miss the record.
            DalrorioCloudObj.問題ID = value
            m_Keys(0) = value
        End Set
    End Property
    Public Property 設問ID As Integer
        Get
            Return DalrorioCloudObj.設問ID
        End Get
        Set(value As Integer)
            DalrorioCloudObj.設問ID = value
            m_Keys(1) = value
        End Set
    End Property
    Public Property 設問設定ID As Integer
        Get
            Return DalrorioCloudObj.設問設定ID
        End Get
        Set(value As Integer)
            DalrorioCloudObj.設問設定ID = value
            m_Keys(2) = value
        End Set
    End Property
    Public Property Office設定ID As String
        Get
            Return DalrorioCloudObj.Office設定ID
        End Get
        Set(value As String)
            DalrorioCloudObj.Office設定ID = value
        End Set
    End Property

    Public Property ArgmentsSetup As String
        Get
            Return DalrorioCloudObj.ArgmentsSetup
        End Get
        Set(value As String)
            DalrorioCloudObj.ArgmentsSetup = value
        End Set
    End Property
    Public Property ArgmentsRemove As String
        Get
            Return DalrorioCloudObj.ArgmentsRemove
        End Get
        Set(value As String)
            DalrorioCloudObj.ArgmentsRemove = value
        End Set
    End Property
    Public Property ArgmentsSetupRemove As String
        Get
            Return DalrorioCloudObj.ArgmentsSetupRemove
        End Get
        Set(value As String)
            DalrorioCloudObj.ArgmentsSetupRemove = value
        End Set
    End Property
    Public Property 備考 As String
        Get
            Return DalrorioCloudObj.備考
        End Get
        Set(value As String)
            DalrorioCloudObj.備考 = value
        End Set
    End Property


    Public Function Office設定Factory() As Office設定
        ' Changing Office設定ID later does not reset this cache; only Remove clears it.
        If (m_Office設定 Is Nothing) Then
            m_Office設定 = Dalrorio.App構造.Office構造.Office設定Factory(Office設定ID)
        End If

        Return m_Office設定
    End Function

    Public Sub Setup()
        Office設定Factory.Setup(ArgmentsSetup)
    End Sub
    Public Sub Remove()
        Office設定Factory.Remove(ArgmentsRemove)
        ' Clearing the cache makes the next call build a fresh Office設定 from the current
        ' Office設定ID.
        m_Office設定 = Nothing
    End Sub
    Public Sub SetupRemove()
        Office設定Factory.SetupRemove(ArgmentsSetupRemove)
    End Sub
End Class
