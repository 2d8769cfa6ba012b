''' <summary>
''' Tallies a 学習分野's problems by grade A, B and C, together with ふせん and コメント counts. 学習分野.習熟度構成
''' fills it by incrementing the setters, 習熟度計 adds up the three grades, and ToString formats them
''' with the share of A.
''' </summary>
Public Class 習熟度構成
    Private m_習熟度A, m_習熟度B, m_習熟度C, m_ふせん数, m_コメント数 As Integer

    Public Sub New()
    End Sub

    Public Sub New(ByVal 習熟度A As Integer, ByVal 習熟度B As Integer, ByVal 習熟度C As Integer, ByVal ふせん数 As Integer, ByVal コメント数 As Integer)
        m_習熟度A = 習熟度A
        m_習熟度B = 習熟度B
        m_習熟度C = 習熟度C
        m_ふせん数 = ふせん数
        m_コメント数 = コメント数
    End Sub

    ''' <summary>
    ''' Resets all five counts to 0 so the same instance can be filled again.
    ''' </summary>
    Public Sub Clear()
        m_習熟度A = 0
        m_習熟度B = 0
        m_習熟度C = 0
        m_ふせん数 = 0
        m_コメント数 = 0
    End Sub

    Public Property 習熟度A As Integer
        Get
            Return m_習熟度A
        End Get
        Set(value As Integer)
            m_習熟度A = value
        End Set
    End Property

    Public Property 習熟度B As Integer
        Get
            Return m_習熟度B
        End Get
        Set(value As Integer)
            m_習熟度B = value
        End Set
    End Property

    Public Property 習熟度C As Integer
        Get
            Return m_習熟度C
        End Get
        Set(value As Integer)
            m_習熟度C = value
        End Set
    End Property

    Public ReadOnly Property 習熟度計 As Integer
        Get
            Return m_習熟度A + m_習熟度B + m_習熟度C
        End Get
    End Property

    Public Property ふせん数 As Integer
        Get
            Return m_ふせん数
        End Get
        Set(value As Integer)
            m_ふせん数 = value
        End Set
    End Property

    Public Property コメント数 As Integer
        Get
            Return m_コメント数
        End Get
        Set(value As Integer)
            m_コメント数 = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Dim sums As Integer
        Dim strs As String

        sums = 習熟度計
        strs = CommonCode.GetResourceString("r161117054347407", "IxleTia.LocalizeResourceString") & "　A：" & CStr(習熟度A) & _
               "　B：" & CStr(習熟度B) & _
               "　C：" & CStr(習熟度C) & _
               "　合計：" & CStr(sums)

        ' When sums is 0, the Double division would give NaN, so the percentage is left out.
        ' Example: A=3, B=1, C=0 gives 75%, and A=1 out of 8 gives 12.5, which Math.Round rounds
        ' to even, 12.
        If sums <> 0 Then
            strs = strs & " (" & Math.Round((習熟度A / sums) * 100) & "%)"
        End If

        Return strs
    End Function
End Class
