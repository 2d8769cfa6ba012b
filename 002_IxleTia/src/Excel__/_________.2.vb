' Checks whether a picture on a worksheet sits above or below a vertical position by comparing its
' Top with a threshold. 判定 returns the comparison. 判定検査 passes the same comparison, or the error
' text, to Get判定検査 for a report. Both methods read one argument pattern, and App reaches Excel
' through the shared Office構造.
Imports Microsoft.Office.Interop

Namespace Excel基準

    Public Class 画像_上位置_上下
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "画像_上位置_上下"
            ' Indices follow this pattern: 0 is the direction flag, 1 the position, 2 the picture
            ' index and 3 the sheet number.
            m_ArgmentsPattern判定 = "ByVal 上 As Boolean, ByVal 位置 As Double, Optional ByVal 画像番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            'アーギュメント取得
            Try
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Top grows downward, so "above" means a smaller Top. With Top 50 and position
                ' 100, the True branch gives 50 < 100, which is True, and the False branch gives
                ' False. A Top exactly equal to the position fails both branches.
                If Argment(0) = True Then
                    '上
                    Return (App.Worksheets(Integer.Parse(Argment(3))).Pictures(Integer.Parse(Argment(2))).Top < Double.Parse(Argment(1)))
                Else
                    '下
                    Return (App.Worksheets(Integer.Parse(Argment(3))).Pictures(Integer.Parse(Argment(2))).Top > Double.Parse(Argment(1)))
                End If
            Catch Exception As Exception
                ' An out-of-range picture or sheet index, or text that does not parse, ends here
                ' as not matching.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                If Argment(0) = True Then
                    '上
                    Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Argment(3))).Pictures(Integer.Parse(Argment(2))).Top < Double.Parse(Argment(1)))
                Else
                    '下
                    Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Argment(3))).Pictures(Integer.Parse(Argment(2))).Top > Double.Parse(Argment(1)))
                End If
            Catch Exception As Exception
                Return Get判定検査(Argments, Exception.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

End Namespace
