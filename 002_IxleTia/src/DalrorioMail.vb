''' <summary>
''' Holds a subject ID with study start and end dates, clamped on read to the window given to the
''' only public constructor. Setters store values as given. The start getter returns the window
''' start when the stored start is earlier, and the end getter returns the window finish when the
''' stored end is later, so a 1–30 April window reads a stored 25 March start as 1 April. ToString
''' tab-joins the ID and the clamped dates.
''' </summary>
Public Class 学習科目計画

    Private Sub New() ' プライベートコンストラクタ

    End Sub
    Public Sub New(StartDate As Date, FinishDate As Date)
        m_StartDate = StartDate
        m_FinishDate = FinishDate
    End Sub
    Private m_StartDate As Date
    Private m_FinishDate As Date
    Public Property 科目ID As String
    Public Property 学習開始日 As Date
        Get
            If DateDiff(DateInterval.Day, m_StartDate, m_学習開始日) < 0 Then
                Return m_StartDate
            Else
                Return m_学習開始日
            End If
        End Get
        Set(value As Date)
            m_学習開始日 = value
        End Set
    End Property
    Private m_学習開始日 As Date
    Public Property 学習終了日 As Date
        Get
            If DateDiff(DateInterval.Day, m_学習終了日, m_FinishDate) < 0 Then
                Return m_FinishDate
            Else
                Return m_学習終了日
            End If
        End Get
        Set(value As Date)
            m_学習終了日 = value
        End Set
    End Property
    Private m_学習終了日 As Date
    Public Overrides Function ToString() As String
        Return 科目ID & vbTab & 学習開始日 & vbTab & 学習終了日
    End Function
End Class
