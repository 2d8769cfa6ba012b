''' <summary>
''' Wraps one judgement record in the shared question data, found by three keys, and groups the
''' criteria that belong to it. Setup, Remove and 判定 fan out to each 設問基準 in the lazily built 設問基準c
''' child collection, so checking a judgement means checking its criteria. Like the criterion
''' wrapper, every property access looks the record up again rather than holding a copy.
''' </summary>
Public Class 設問判定
    Dim m_Keys() As Object
    Private Sub New()
    End Sub
    Sub New(ByVal Keys() As Object)
        m_Keys = Keys
    End Sub
    Public Sub 更新()
        Dalrorio.科目.DalrorioCloudQuestionDataシリアル化()
    End Sub
    Public ReadOnly Property DalrorioCloudObj As DalrorioCloudService.設問判定
        Get
            Return DalrorioCloudQuestionData.設問判定.Where(Function(x) x.問題ID = m_Keys(0) AndAlso _
                                                                      x.設問ID = m_Keys(1) AndAlso _
                                                                      x.設問判定ID = m_Keys(2)).FirstOrDefault
        End Get
    End Property
#Region "DalrorioCloudObjのプロパティアクセサ"
    Public Property 問題ID() As Integer
        Get
            Return DalrorioCloudObj.問題ID
        End Get
        Set(Value As Integer)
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
    Public Property 判定コメント() As String
        Get
            Return DalrorioCloudObj.判定コメント
        End Get
        Set(Value As String)
            DalrorioCloudObj.判定コメント = Value
        End Set
    End Property
#End Region
    '======================================================================================================
    '　＞設問基準関連＜
    Private m_設問基準c As 設問基準c
    Public ReadOnly Property 設問基準c() As 設問基準c '設問オブジェクトの子になるオブジェクト
        Get
            ' Built on first use with this object as parent, so the criteria are loaded only when
            ' first needed.
            If m_設問基準c Is Nothing Then m_設問基準c = New 設問基準c(Me)
            Return m_設問基準c
        End Get
    End Property

    Public ReadOnly Property Xml判定かどうか() As Boolean
        Get
            For Each 設問基準1 As 設問基準 In 設問基準c
                ' Asking each criterion forces its Office基準 to be created and cached.
                If 設問基準1.Office基準Factory.Xml判定かどうか Then Return True
            Next
            Return False
        End Get
    End Property

    Public Property 無効 As Boolean '＜無効＞プロパティ追加：Private m_無効は使用しないこと！
    '======================================================================================================

    Public Sub Setup()
        For Each i As 設問基準 In 設問基準c
            i.Setup()
        Next
    End Sub

    Public Sub Remove()
        For Each i As 設問基準 In 設問基準c
            i.Remove()
        Next
    End Sub

    Function 判定() As Boolean
        ' A disabled judgement passes without evaluating any criterion.
        If 無効 Then Return True
        For Each i As 設問基準 In 設問基準c
            ' Stops at the first failing criterion, so later criteria are not evaluated.
            If Not i.判定() Then Return False
        Next
        ' With no criteria the loop does nothing and the judgement passes.
        Return True
    End Function

    Function 判定検査() As String
        Dim Result As String = ""
        For Each i As 設問基準 In 設問基準c
            ' An empty result is overwritten rather than joined, so results "", "A", "B" give "A"
            ' & CRLF & "B" with no leading blank line.
            If Result = "" Then
                Result = i.判定検査
            Else
                Result &= vbCrLf & i.判定検査
            End If
        Next
        Return Result
    End Function
End Class
