' Decides whether an autoshape sits above or below a vertical position on an Excel worksheet. Top
' grows downward, so "above" is tested as Top being smaller than the position. 判定 returns the
' result alone. 判定検査 passes it, or the exception message, to Get判定検査. Both parse their arguments
' with the pattern string set in the constructor.
Namespace Excel基準
Public Class オートシェイプ_上位置_上下
    Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)

        m_Office基準ID = "オートシェイプ_上位置_上下"
        ' The parsed list uses this index order: 0 is the 上 flag, 1 the position, 2 the shape
        ' index and 3 the sheet index.
        m_ArgmentsPattern判定 = "ByVal 上 As Boolean" _
                             & ", ByVal 位置 As Double" _
                             & ", Optional ByVal オートシェイプ番号 As Integer = 1" _
                             & ", Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim 引数 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' With 上 True, 位置 200 and a Top of 150, the result is True because the shape starts
            ' higher than 200.
            If 引数.Item(0) = True Then
                Return App.Worksheets(Integer.Parse(引数.Item(3))).Shapes(Integer.Parse(引数.Item(2))).Top < Double.Parse(引数.Item(1))
            Else
                Return App.Worksheets(Integer.Parse(引数.Item(3))).Shapes(Integer.Parse(引数.Item(2))).Top > Double.Parse(引数.Item(1))
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim 引数 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            If 引数.Item(0) = True Then
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(引数.Item(3))).Shapes(Integer.Parse(引数.Item(2))).Top < Double.Parse(引数.Item(1)))
            Else
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(引数.Item(3))).Shapes(Integer.Parse(引数.Item(2))).Top > Double.Parse(引数.Item(1)))
            End If
        Catch ex As Exception
            ' Errors appear in the report text here, instead of turning into False as they do in
            ' 判定.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
