''' <summary>
''' Represents one user's study session: the problem count, the per-problem logs, and values derived
''' from those logs. The score sums the log scores, counting missing ones as zero, and the score
''' rate divides that score by the problem count.
''' </summary>
Public Class RD利用者
    Public Property 利用者ID As Integer
    Public Property ランク As Integer?
    Public Property レベル As Integer?
    ''' <summary>
    ''' 学習の際における問題の数
    ''' </summary>
    ''' <remarks>利用者がその学習において一度に解いた問題の数</remarks>
    Public Property 問題数 As Integer
    ''' <summary>
    ''' 学習において解いた問題の一覧
    ''' </summary>
    Public Property RD問題ログ_利用者c As RD問題ログ_利用者()

    Private Sub New()

    End Sub
    Public Sub New(_問題数 As Integer)
        Me.問題数 = _問題数
    End Sub

    ''' <summary>
    ''' 得点
    ''' </summary>
    ''' <remarks>問題に正解した数</remarks>
    Public ReadOnly Property 得点 As Integer
        Get
            Return RD問題ログ_利用者c.Sum(Function(x) 数値変換(x.得点))
        End Get
    End Property
    Private Function 数値変換(value As Integer?) As Integer
        ' In a function returning Integer, Nothing becomes 0, so unscored logs add nothing to the
        ' sum.
        If value Is Nothing Then Return Nothing
        Return Integer.Parse(CStr(value.Value))
    End Function
    ''' <summary>
    ''' 得点率
    ''' </summary>
    Public ReadOnly Property 得点率 As Single
        Get
            ' For example, 7 correct out of 9 problems gives 77.777…, which rounds to 77.8.
            Return CSng(Math.Round(得点 / 問題数 * 100, 1))
        End Get
    End Property
    Public ReadOnly Property 学習していない問題がないか As Boolean
        Get
            ' An empty log array also gives True.
            Return RD問題ログ_利用者c.Where(Function(x) x.得点 Is Nothing).Count = 0
        End Get
    End Property
End Class
