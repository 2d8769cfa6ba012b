' Checks that one column of a table in the active document has a width within a tolerance of an
' expected value. The arguments come as width, column number, table number and tolerance, in that
' order, so list item 2 selects the table and item 1 selects the column. 判定検査 reports the actual
' width, or the exception message.
Namespace Word基準
Public Class 表_列の幅
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_列の幅"
        m_ArgmentsPattern判定 = "ByVal 幅 As Single, ByVal 列番号 As Integer, ByVal 表番号 As Integer, ByVal 誤差 As Single"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Dim 幅 As Single : 幅 = l.Item(0)
            Dim 誤差 As Single : 誤差 = l.Item(3)

            ' The band is inclusive: a width of 100 with a tolerance of 0.5 accepts 99.5 through
            ' 100.5. A negative tolerance empties the band, so the check then always fails.
            Return (App.ActiveDocument.Tables(l.Item(2)).Columns(l.Item(1)).Width >= (幅 - 誤差)) And (App.ActiveDocument.Tables(l.Item(2)).Columns(l.Item(1)).Width <= (幅 + 誤差))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(2)).Columns(l.Item(1)).Width)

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
