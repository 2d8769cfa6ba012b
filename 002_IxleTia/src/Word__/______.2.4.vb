' Checks the row alignment of a table in the active document against an expected WdRowAlignment.
' Here the alignment comes first and the table number second in the pattern, so list item 1 picks
' the table. Exceptions give False in 判定 and the message in 判定検査.
Namespace Word基準
Public Class 表_行の配置
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_行の配置"
        m_ArgmentsPattern判定 = "ByVal 配置 As Word.WdRowAlignment, ByVal 表番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Reads Rows.Alignment for the table's whole Rows collection, not for a single row,
            ' and compares it by numeric enum value.
            Return (App.ActiveDocument.Tables(l.Item(1)).Rows.Alignment = l.Item(0))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(1)).Rows.Alignment)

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
