' Checks whether the right header text of a worksheet's page setup matches an expected string. The
' constructor stores the check's ID and the argument pattern, and both check methods parse the
' caller's argument string against that pattern. 判定 returns a pass or fail. 判定検査 passes the header
' text actually found, or an error message, to Get判定検査.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class ヘッダー_右
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "ヘッダー_右"

            ' The expected text comes first and the sheet number second, so after parsing Item(0)
            ' is the text and Item(1) the sheet number.
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Integer.Parse throws on a non-numeric sheet number, and a sheet that does not
                ' exist also throws. Both cases land in the Catch and count as a failed check
                ' rather than an error.
                Return (App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.RightHeader = args.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.RightHeader)
            Catch ex As Exception
                ' On failure, the exception message stands in the place of the header value, so
                ' the report still has something to show.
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
