''' <summary>
''' Wraps one criterion record in the shared question data, found by four keys (問題ID, 設問ID, 設問判定ID,
''' 設問基準ID), and runs checks against it through an Office基準 object. Each property read or write
''' looks the record up again through DalrorioCloudObj, so the wrapper holds no copy of the data.
''' The Office基準 is built lazily from Office基準ID and reused by Setup, 判定 and 判定検査 until Remove drops
''' it.
''' </summary>
Public Class 設問基準
    Dim m_Keys() As Object
    Private Sub New()
    End Sub
    Sub New(ByVal Keys() As Object)
        ' The array is stored, not copied, so the key setters below also change the caller's
        ' array.
        m_Keys = Keys
    End Sub
    Public Sub 更新()
        ' Setters only change the in-memory record; this serialization call is what writes the
        ' shared question data out.
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.設問基準
        Get
            ' Keys are compared to the Integer fields through Object, so they match by value; with
            ' no matching record this yields Nothing and every accessor below then fails on the
            ' null.
            Return DalrorioCloudQuestionData.設問基準.Where(Function(x) x.問題ID = m_Keys(0) AndAlso _
                                                                      x.設問ID = m_Keys(1) AndAlso _
                                                                      x.設問判定ID = m_Keys(2) AndAlso _
                                                                      x.設問基準ID = m_Keys(3)).FirstOrDefault
        End Get
    End Property

#Region "DalrorioCloudObjのプロパティアクセサ"
    Public Property 問題ID() As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
        Set(Value As Integer)
            ' The record is updated before m_Keys because this lookup still uses the old key;
            ' reversing the two lines would search for the new key and find nothing.
            DalrorioCloudObj.問題ID = Value
            m_Keys(0) = Value
        End Set
    End Property
    Public Property 設問ID() As Integer
        Get
            Return DalrorioCloudObj.設問ID
        End Get
        Set(Value As Integer)
            DalrorioCloudObj.設問ID = Value
            m_Keys(1) = Value
        End Set
    End Property
    '保存している値にアクセスするためのプロパティ
    Public Property 設問判定ID() As Integer
        Get
            Return DalrorioCloudObj.設問判定ID
        End Get
        Set(Value As Integer)
            DalrorioCloudObj.設問判定ID = Value
            m_Keys(2) = Value
        End Set
    End Property
    Public Property 設問基準ID() As Integer
        Get
            Return DalrorioCloudObj.設問基準ID
        End Get
        Set(Value As Integer)
            DalrorioCloudObj.設問基準ID = Value
            m_Keys(3) = Value
        End Set
    End Property
    Public Property Office基準ID() As String
        Get
            Return DalrorioCloudObj.Office基準ID
        End Get
        Set(Value As String)
            DalrorioCloudObj.Office基準ID = Value
        End Set
    End Property
    Public Property Argments判定() As String
        Get
            Return DalrorioCloudObj.Argments判定
        End Get
        Set(Value As String)
            DalrorioCloudObj.Argments判定 = Value
        End Set
    End Property
    Public Property ArgmentsSetup() As String
        Get
            Return DalrorioCloudObj.ArgmentsSetup
        End Get
        Set(Value As String)
            DalrorioCloudObj.ArgmentsSetup = Value
        End Set
    End Property
    Public Property ArgmentsRemove() As String
        Get
            Return DalrorioCloudObj.ArgmentsRemove
        End Get
        Set(Value As String)
            DalrorioCloudObj.ArgmentsRemove = Value
        End Set
    End Property
    Public Property 備考() As String
        Get
            Return DalrorioCloudObj.備考
        End Get
        Set(Value As String)
            DalrorioCloudObj.備考 = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept on the wrapper itself, not on the record, so it is neither looked up nor serialized
    ''' with the other fields.
    ''' </summary>
    Public Property 無効 As Boolean '＜無効＞プロパティ追加
#End Region

    '======================================================================================================
    '　＞Office基準を返す＜
    Private m_Office基準 As Office基準
    Public Function Office基準Factory() As IxleTia.Office基準
        If m_Office基準 Is Nothing Then
            ' Once cached, the instance is kept even if Office基準ID later changes, until Remove
            ' clears it.
            m_Office基準 = IxleTia.Dalrorio.App構造.Office構造.Office基準Factory(Office基準ID)
        End If
        Return m_Office基準
    End Function
    '======================================================================================================

    Public Sub Setup()
        Office基準Factory.Setup(ArgmentsSetup)
    End Sub

    Public Sub Remove()
        Office基準Factory.Remove(ArgmentsRemove)
        ' Clearing the cache makes the next Setup, 判定 or 判定検査 build a fresh Office基準.
        m_Office基準 = Nothing
    End Sub

    Function 判定() As Boolean
        ' A disabled criterion passes without building or consulting the Office基準.
        If 無効 Then Return True
        Return Office基準Factory.判定(Argments判定)
    End Function

    Function 判定検査() As String
        Return Office基準Factory.判定検査(Argments判定)
    End Function
End Class
