' Checks how many pages wide a worksheet is set to fit when printed, by comparing FitToPagesWide
' on the chosen sheet with the expected value. 判定 gives the pass or fail result. 判定検査 sends the
' current setting, or an error message, to Get判定検査. Both methods parse the arguments with the
' pattern set here.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class ページ設定_横ページ数
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "ページ設定_横ページ数"

            ' The expected page count is declared as String in this pattern, not as a number.
            m_ArgmentsPattern判定 = "ByVal ページ数 As String, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The PageSetup property is compared with the parsed argument as given. A bad
                ' sheet number, or any other exception, yields False.
                Return (App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.FitToPagesWide = args.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The current FitToPagesWide value is reported as is, or the exception message if
                ' lookup fails.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.FitToPagesWide)
            Catch ex As Exception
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
