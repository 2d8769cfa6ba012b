' Checks whether the center footer text of a worksheet matches an expected string. The constructor
' fixes the ID and the argument pattern. 判定 parses the arguments against that pattern and compares
' CenterFooter on the chosen sheet. 判定検査 reports the footer it actually finds, or the error text,
' through Get判定検査.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class フッター_中央
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "フッター_中央"

            ' Index 0 after parsing is the expected footer text; index 1 is the sheet number,
            ' which Integer.Parse turns into a Worksheets index.
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Failures during parsing or sheet lookup are swallowed here and reported as
                ' False.
                Return (App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.CenterFooter = args.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.CenterFooter)
            Catch ex As Exception
                ' When lookup fails, the exception message replaces the footer value, so 判定検査
                ' never throws from this path.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class
End Namespace
