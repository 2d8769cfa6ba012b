' Checks the value of one icon criterion in a conditional format on a worksheet range. 判定 compares
' that value with an expected one. 判定検査 passes the actual value, or the error text, to Get判定検査 for
' a report.
Imports Microsoft.Office.Interop

Namespace Excel基準

    Public Class 条件付き書式_アイコン条件_値
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "条件付き書式_アイコン条件_値"
            ' The Argment indices are: 0 the range, 1 the condition's index in the range's
            ' FormatConditions, 2 the criterion index, 3 the expected value and 4 the sheet
            ' number.
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 条件付き書式番号 As Integer, ByVal アイコン条件 As Integer, ByVal 値 As Object, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Both sides are Object, so the comparison is late-bound. A condition that is not
                ' an icon set has no IconCriteria, so the call fails and goes to the Catch.
                Return App.Worksheets(Integer.Parse(Argment(4))).Range(Argment(0)).FormatConditions(Integer.Parse(Argment(1))).IconCriteria(Integer.Parse(Argment(2))).Value = Argment(3)
            Catch Exception As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Argment As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The actual value is reported as is, so a mismatch can be seen next to the
                ' expected argument.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Argment(4))).Range(Argment(0)).FormatConditions(Integer.Parse(Argment(1))).IconCriteria(Integer.Parse(Argment(2))).Value)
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
