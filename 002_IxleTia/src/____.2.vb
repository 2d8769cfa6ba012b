''' <summary>
''' Holds a pass/fail flag and a comment that grows with each assignment instead of being replaced.
''' Two shared functions merge two results into a new instance using AND or OR logic, and because
''' the setter appends, assigning twice builds a multi-line comment.
''' </summary>
Public Class 判定結果

    Dim m_正誤 As Boolean
    Dim m_判定コメント As String

    Public Property 正誤 As Boolean
        Get
            Return m_正誤
        End Get
        Set(value As Boolean)
            m_正誤 = value
        End Set
    End Property
    Public Property 判定コメント As String
        Get
            Return m_判定コメント
        End Get
        Set(value As String)
            ' The first assignment stores the value as is, and each later one is appended after a
            ' CR+LF, so setting "A" and then "B" reads back as two lines.
            If m_判定コメント Is Nothing Then
                m_判定コメント = value
            Else
                m_判定コメント += vbCrLf & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 二つの判定結果を結合する関数(各条件判定結果はand条件)
    ''' </summary>
    ''' <param name="判定結果1">使用する判定結果１[判定結果]</param>
    ''' <param name="判定結果2">使用する判定結果２[判定結果]</param>
    ''' <returns>結合された判定結果[判定結果]</returns>
    Public Shared Function 判定結果結合And(ByVal 判定結果1 As 判定結果, ByVal 判定結果2 As 判定結果) As 判定結果
        Dim 最終判定結果 As Boolean = True
        Dim 最終判定コメント As New 判定結果

        ' Neither argument may be Nothing. If both fail, the two assignments below append, so the
        ' merged comment is comment 1, a line break, then comment 2.
        If 判定結果1.正誤 = False Then
            最終判定コメント.判定コメント = 判定結果1.判定コメント
            最終判定結果 = False
        End If
        If 判定結果2.正誤 = False Then
            最終判定コメント.判定コメント = 判定結果2.判定コメント
            最終判定結果 = False
        End If
        最終判定コメント.正誤 = 最終判定結果

        Return 最終判定コメント
    End Function

    ''' <summary>
    ''' 二つの判定結果を結合する関数(各条件判定結果はOr条件)
    ''' </summary>
    ''' <param name="判定結果1">使用する判定結果１[判定結果]</param>
    ''' <param name="判定結果2">使用する判定結果２[判定結果]</param>
    ''' <returns>結合された判定結果[判定結果]</returns>
    Public Shared Function 判定結果結合Or(ByVal 判定結果1 As 判定結果, ByVal 判定結果2 As 判定結果) As 判定結果
        Dim 最終判定結果 As Boolean = True
        Dim 最終判定コメント As New 判定結果

        ' The result fails only when both inputs fail, and then it keeps only the first input's
        ' comment. If either input passes, the result is True and its comment stays Nothing.
        If 判定結果1.正誤 = False And 判定結果2.正誤 = False Then
            最終判定コメント.判定コメント = 判定結果1.判定コメント
            最終判定結果 = False
        End If
        最終判定コメント.正誤 = 最終判定結果

        Return 最終判定コメント
    End Function

End Class
