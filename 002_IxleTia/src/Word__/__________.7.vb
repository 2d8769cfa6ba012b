' Checks the outside border width of a table in the active document. 判定 compares
' Borders.OutsideLineWidth with the expected value, which is parsed as an Integer, and turns any
' exception into False. 判定検査 reports the actual width, or the exception message.
Namespace Word基準
Public Class 表_罫線_外枠_太さ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_罫線_外枠_太さ"
        m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 太さ As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The Integer argument is compared with the numeric value of the WdLineWidth that Word
            ' returns.
            Return (App.ActiveDocument.Tables(l.Item(0)).Borders.OutsideLineWidth = l.Item(1))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(0)).Borders.OutsideLineWidth)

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
