' Checks the color of one border type of a table in the active document against an expected
' WdColor. The Imports line lets the code name Word.WdBorderType in the cast that picks the
' border. 判定 returns False on any exception, and 判定検査 reports the actual color or the exception
' message.
Imports Microsoft.Office.Interop

Namespace Word基準
Public Class 表_罫線_色
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_罫線_色"
        m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 罫線区分 As Word.WdBorderType, ByVal 色 As Word.WdColor"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The parsed border kind is cast to WdBorderType before indexing Borders. Color is
            ' then compared numerically, so the expected value must match it exactly.
            Return (App.ActiveDocument.Tables(l.Item(0)).Borders(CType(l.Item(1), Word.WdBorderType)).Color = l.Item(2))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(0)).Borders(CType(l.Item(1), Word.WdBorderType)).Color)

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
