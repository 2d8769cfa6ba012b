' Checks how many pages tall a worksheet is set to fit when printed, by comparing FitToPagesTall
' on the chosen sheet with an expected count. The argument pattern from the constructor is used by
' 判定 for the comparison and by 判定検査 for the report. Exceptions in either method turn into a False
' result or an error message.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class ページ設定_縦ページ数
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "ページ設定_縦ページ数"

            ' Like the page-width check, the count is declared as String, followed by an optional
            ' sheet number.
            m_ArgmentsPattern判定 = "ByVal ページ数 As String, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Index 0 is the expected count and index 1 is the sheet number. A failure to
                ' parse or to find the sheet counts as a mismatch.
                Return (App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.FitToPagesTall = args.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Get判定検査 receives the live FitToPagesTall value, so the report shows the sheet's
                ' current setting.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.FitToPagesTall)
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
