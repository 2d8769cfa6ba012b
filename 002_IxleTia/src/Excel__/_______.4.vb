' Checks whether the underline style of an Excel range's font equals an expected value, following
' the same parse-then-read steps as the border check. 判定 returns a pass or fail, and 判定検査 reports
' the raw value or the error text.
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Excel基準

    Public Class フォント_下線
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォント_下線"
            ' Indexes used below: 0 is the range, 1 the expected underline style and 2 the
            ' worksheet number.
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 下線種類 As Excel.XlUnderlineStyle, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim A = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Worksheets is indexed by the parsed number, so a non-numeric sheet argument
                ' throws and the method returns False.
                Return App.Worksheets(Integer.Parse(A(2))).Range(A(0)).Font.UnderLine = A(1)
            Catch Ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String

            Try

                Dim A = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The raw UnderLine value is reported; errors report the exception message
                ' instead.
                Return Me.Get判定検査(Argments, _
                                            App.Worksheets(Integer.Parse(A(2))).Range(A(0)).Font.UnderLine())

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
