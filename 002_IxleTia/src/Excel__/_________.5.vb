' Checks the type of one numbered conditional format on a range in a worksheet chosen by index.
' Both methods look up the format with FormatConditions on the range, using the parsed format
' number and a sheet number that defaults to 1. 判定 compares its Type with the expected code. 判定検査
' reports the actual Type, or the exception message.
Namespace Excel基準
    Public Class 条件付き書式_種類
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "条件付き書式_種類"
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 条件付き書式番号 As Integer, ByVal 値 As Interger, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            ' The note pairs format kinds with the numeric Type codes the expected value should
            ' use. For example, a data bar is 4 and an icon set is 6.
            m_備考 = "セルの値：1、データバー：4、カラースケール：3、アイコンセット：6"
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' FormatConditions is 1-based. A format number above the range's count raises an
                ' exception, which returns False.
                Return (App.Worksheets(Integer.Parse(Arrayparams(3))).Range(Arrayparams(0)).FormatConditions(Integer.Parse(Arrayparams(1))).Type = Arrayparams(2))
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(Arrayparams(3))).Range(Arrayparams(0)).FormatConditions(Integer.Parse(Arrayparams(1))).Type)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

#Region " プロパティ "

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

#End Region

    End Class
End Namespace
