' Checks one colour of the active presentation's slide master colour scheme against an expected
' RGB integer. The second argument chooses which scheme entry to read. 判定 returns the comparison,
' and 判定検査 reports the arguments with the actual RGB value, or the exception message. Both methods
' reach PowerPoint through App, which uses the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライドマスタ_カラースキーマ
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライドマスタ_カラースキーマ"
        m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal スキーマ区分 As ppColorSchemeIndex"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The scheme index arrives as text, is parsed to Integer, and is cast to
            ' PpColorSchemeIndex. The pattern therefore expects the number of the enum member, not
            ' its name, and text that does not parse ends in False.
            Return App.ActivePresentation.SlideMaster.ColorScheme(CType(Integer.Parse(CStr(arrArgments(1))), PowerPoint.PpColorSchemeIndex)).RGB = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.SlideMaster.ColorScheme(CType(Integer.Parse(CStr(arrArgments(1))), PowerPoint.PpColorSchemeIndex)).RGB))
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
