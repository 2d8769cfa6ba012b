' Checks whether the left footer text of a worksheet's page setup matches an expected string. The
' argument pattern set in the constructor drives parsing in both 判定 and 判定検査. 判定 compares the
' footer text with the parsed text. 判定検査 hands either the current footer or the exception text to
' Get判定検査 for reporting.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class フッター_左
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "フッター_左"

            ' Parsing this pattern gives an ArrayList where index 0 is the expected footer and
            ' index 1 is the sheet number.
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Any exception, such as a bad sheet number or an unparsable argument string,
                ' makes the check return False instead of propagating.
                Return (App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.LeftFooter = args.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.LeftFooter)
            Catch ex As Exception
                ' Reporting uses the raw argument string together with the exception message in
                ' place of the footer.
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
