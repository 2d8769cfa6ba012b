' Checks the transparency of one slide's background fill in the active presentation against an
' expected value. 判定 returns True or False. 判定検査 reports the arguments together with the actual
' transparency, or the exception message if the slide cannot be reached. Both methods read the
' application through App, which comes from the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライド_背景_透明度
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_背景_透明度"
        m_ArgmentsPattern判定 = "ByVal 透明度 As Single, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Transparency is a Single, and the list element is converted to it at run time for an
            ' exact equality test. An expected 0.5 therefore matches only a stored value that
            ' equals 0.5 exactly, and parse or lookup failures give False.
            Return App.ActivePresentation.Slides(Integer.Parse(CStr(arrArgments(1)))).Background.Fill.Transparency = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.Slides(Integer.Parse(CStr(arrArgments(1)))).Background.Fill.Transparency))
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
