' Checks whether the title of a publish entry in the active workbook matches a pattern, as one
' Office基準 criterion. 判定 returns pass or fail. 判定検査 hands the actual title, or the error text, to
' Get判定検査 for reporting. Both parse input with the pattern set in the constructor and reach Excel
' through App.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Tools.Excel
Namespace Excel基準
    Public Class Webページとして保存_タイトル_Like
        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "Webページとして保存_タイトル_Like"
            m_ArgmentsPattern判定 = "ByVal タイトル As String, Optional ByVal 発行番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""

        End Sub
        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Arg = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like uses Visual Basic wildcards, so "Sales*" matches the title "Sales Q1" and
                ' "?" stands for one character.
                Return App.ActiveWorkbook.PublishObjects(Integer.Parse(Arg(1))).Title Like Arg(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Arg = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveWorkbook.PublishObjects(Integer.Parse(Arg(1))).Title)
            Catch ex As Exception
                ' Errors such as an out-of-range 発行番号 are reported by their message in place of a
                ' title.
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
