' Checks the background pattern color of a table's shading in the active document against an
' expected WdColor. 判定 reads Shading.BackgroundPatternColor of the whole table and returns False
' on any exception. 判定検査 passes the actual color, or the exception message, to Get判定検査.
Namespace Word基準
Public Class 表_罫線_背景色
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_罫線_背景色"
        m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 色 As Word.WdColor"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The color is compared as a number, so the expected WdColor must resolve to exactly
            ' the value Word stores.
            Return (App.ActiveDocument.Tables(l.Item(0)).Shading.BackgroundPatternColor = l.Item(1))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(0)).Shading.BackgroundPatternColor)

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
