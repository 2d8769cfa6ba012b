' Checks whether an entry in the active workbook's PublishObjects collection has a given HtmlType,
' as one Office基準 criterion. 判定 gives the pass or fail result, while 判定検査 reports the value
' actually found. Both parse their input with the argument pattern set in the constructor. Both
' reach Excel through App, which reads the application from the Office構造 passed to the base class.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Tools.Excel
Namespace Excel基準
    Public Class Webページとして保存_Htmlタイプ
        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "Webページとして保存_Htmlタイプ"
            ' Arg(0) holds the HtmlType and Arg(1) the 1-based PublishObjects index that both
            ' checks look up.
            m_ArgmentsPattern判定 = "ByVal Htmlタイプ As Excel.XlHtmlType, Optional ByVal 発行番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Arg = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return App.ActiveWorkbook.PublishObjects(Integer.Parse(Arg(1))).HtmlType = Arg(0)

            Catch ex As Exception
                ' A missing active workbook, an out-of-range index or an unparsable number all
                ' count as a failed check.
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Arg = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveWorkbook.PublishObjects(Integer.Parse(Arg(1))).HtmlType)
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
