' Checks a worksheet's bottom page margin against an expected value in centimetres. The expected
' value is converted to points with CentimetersToPoints, then compared after both sides are
' rounded. 判定検査 shows the margin in points. The shared argument pattern determines which parsed
' item is the centimetre value and which is the sheet number.
Imports Microsoft.Office.Interop

Namespace Excel基準
    Public Class ページ設定_下余白
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)

            MyBase.New(Office構造)
            m_Office基準ID = "ページ設定_下余白"

            m_ArgmentsPattern判定 = "ByVal センチ As Double, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            ' This reminder matters because users pass centimetres but get points back from 判定検査.
            m_備考 = "判定検査の結果はPoint数"

        End Sub

        Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' If CDbl fails on a non-numeric value, or the sheet index does not exist, the
                ' exception is caught and False is returned. For example, 3 cm gives 85.0393...
                ' points, rounded to 85.039.
                Return (Math.Round(App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.bottommargin, 3) = Math.Round(App.CentimetersToPoints(CDbl(args.Item(0))), 3))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The output is unrounded and in points, so it can differ in the last decimals
                ' from the value the check compared.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(args.Item(1))).PageSetup.bottommargin)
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
