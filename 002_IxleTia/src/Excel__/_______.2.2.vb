' Checks whether the line style of one border of an Excel range equals an expected value. The
' parameter string is split against the declared pattern, and the worksheet is read through the
' shared Office application. 判定 gives a pass or fail, while 判定検査 reports the value actually found.
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Excel基準

    Public Class 罫線_スタイル
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "罫線_スタイル"
            ' Argument order here fixes the indexes used below: 0 is the range, 1 the border
            ' index, 2 the expected line style and 3 the worksheet number.
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 罫線 As Excel.XlBordersIndex, ByVal 罫線スタイル As Excel.XlLineStyle, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim A = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Any failure, such as an unparsable sheet number or an invalid range address,
                ' falls to the Catch and yields False instead of throwing.
                Return App.Worksheets(Integer.Parse(A(3))).Range(A(0)).Borders(A(1)).LineStyle = A(2)
            Catch Ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String

            Try

                Dim A = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Passes the actual line style, or on failure the exception text, so the report
                ' shows what was found.
                Return Me.Get判定検査(Argments, _
                                            App.Worksheets(Integer.Parse(A(3))).Range(A(0)).Borders(A(1)).LineStyle())

            Catch Ex As Exception

                Return Me.Get判定検査(Argments, Ex.Message)

            End Try
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return CType(m_Office構造.App, Excel.Application)
            End Get
        End Property

    End Class

End Namespace
