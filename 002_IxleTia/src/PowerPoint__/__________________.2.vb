' Checks the foreground colour of the title master background fill in the active presentation
' against an expected RGB integer. 判定 gives True or False. 判定検査 reports the arguments with the
' actual colour, or the exception message when the title master cannot be read. App supplies the
' application from the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class タイトルマスタ_背景_塗りつぶしの色
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "タイトルマスタ_背景_塗りつぶしの色"
        m_ArgmentsPattern判定 = "ByVal 色 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Only one argument is taken, so element 0 is the colour. No slide index is needed
            ' because the title master is reached directly from the presentation.
            Return App.ActivePresentation.TitleMaster.Background.Fill.ForeColor.RGB = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.TitleMaster.Background.Fill.ForeColor.RGB))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
