' Checks that one row of a table in the active document has a height within a tolerance of an
' expected value. The arguments are height, row number, table number and tolerance, so list item 2
' selects the table and item 1 selects the row. 判定検査 reports the actual height, or the exception
' message.
Namespace Word基準
Public Class 表_行の高さ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_行の高さ"
        m_ArgmentsPattern判定 = "ByVal 高さ As Single, ByVal 行番号 As Integer, ByVal 表番号 As Integer, ByVal 誤差 As Single"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Dim 高さ As Single : 高さ = l.Item(0)
            Dim 誤差 As Single : 誤差 = l.Item(3)

            ' The band is inclusive. With a height of 20 and a tolerance of 0, only a stored
            ' height equal to exactly 20 as a Single passes.
            Return (App.ActiveDocument.Tables(l.Item(2)).Rows(l.Item(1)).Height >= (高さ - 誤差)) And (App.ActiveDocument.Tables(l.Item(2)).Rows(l.Item(1)).Height <= (高さ + 誤差))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(2)).Rows(l.Item(1)).Height)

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
