Public Class RDランク
    ''' <summary>
    ''' Hidden so that every instance gets its question count through the other constructor.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Sub New(ByVal _問題数 As Integer)
        問題数 = _問題数
    End Sub

    ''' <summary> 順位情報を表示する問題数 </summary>
    Public Property 問題数 As Integer
    ''' <summary> 表示する順位情報の数 </summary>
    Public Property ランク As Integer
    ''' <summary> 順位情報のレベル </summary>
    Public Property レベル As Integer
    ''' <summary> 得点 </summary>
    Public Property 得点 As Integer
    ''' <summary> 得点率 </summary>
    Public ReadOnly Property 得点率 As Single
        Get
            ' VB "/" divides as Double, so a score of 7 out of 9 questions gives 77.8. A 問題数 of
            ' zero gives Infinity or NaN instead of an exception.
            Return CSng(Math.Round(得点 / 問題数 * 100, 1))
        End Get
    End Property
    ''' <summary> 該当レベルにおける人数 </summary>
    Public Property 人数 As Integer
    ''' <summary> 該当レベルにおける累計人数 </summary>
    Public Property 累計人数 As Integer
End Class
''' <summary> 
''' ログから分析する問題が表示された回数
''' </summary>
Public Class RD問題ログ_レベル
    ''' <summary>
    ''' Hidden so that every instance gets its display count when it is built.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Sub New(ByVal _人数 As Integer)
        人数 = _人数
    End Sub
    ''' <summary> 表示された問題のID </summary>
    Public Property 問題ID As Integer
    ''' <summary> 問題が表示された回数 </summary>
    Public Property 人数 As Integer
    ''' <summary> 最終的な得点 </summary>
    Public Property 得点 As Integer
    ''' <summary> 得点率 </summary>
    Public ReadOnly Property 得点率 As Single
        Get
            ' Same rule per display count: 3 of 4 gives 75.0. A 人数 of zero gives Infinity or NaN.
            Return CSng(Math.Round(得点 / 人数 * 100, 1))
        End Get
    End Property
End Class
