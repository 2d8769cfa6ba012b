' Checks the line width of one border type of a table in the active document against an expected
' WdLineWidth. The border is selected by casting the second argument to WdBorderType. Exceptions
' yield False in 判定, and 判定検査 reports the actual width or the message.
Imports Microsoft.Office.Interop

Namespace Word基準
Public Class 表_罫線_太さ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_罫線_太さ"
        m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 罫線区分 As Word.WdBorderType, ByVal 太さ As Word.WdLineWidth"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' LineWidth and the expected value are compared by their numeric enum values, so a
            ' single width step off fails the check.
            Return (App.ActiveDocument.Tables(l.Item(0)).Borders(CType(l.Item(1), Word.WdBorderType)).LineWidth = l.Item(2))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(0)).Borders(CType(l.Item(1), Word.WdBorderType)).LineWidth)

        Catch ex As Exception

            Return Get判定検査(Argments, ex.Message)

        End Try

    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
