' Checks whether the background fill foreground colour of one slide in the active presentation
' matches an expected RGB integer. The constructor registers the ID and the argument pattern. 判定
' returns the match as a Boolean, and 判定検査 builds a report from the arguments and the actual
' value. Both methods reach PowerPoint through App, which returns the application held by the
' shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライド_背景_色
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_背景_色"
        ' The pattern order fixes the list positions: element 0 is the expected colour and element
        ' 1 is the slide number, which indexes the one-based Slides collection.
        m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' A slide number that will not parse, a slide that is not there, or no open
            ' presentation all throw, and the Catch turns that into False.
            Return App.ActivePresentation.Slides(Integer.Parse(CStr(arrArgments(1)))).Background.Fill.ForeColor.RGB = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.Slides(Integer.Parse(CStr(arrArgments(1)))).Background.Fill.ForeColor.RGB))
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
