' Checks one colour of the slide master's theme colour scheme in the active presentation against
' an expected RGB integer. The second argument selects the entry by its MsoThemeColorSchemeIndex
' value. 判定 returns the match, and 判定検査 reports the actual RGB value or the exception message. App
' reaches PowerPoint through the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライドマスタ_テーマ_カラースキーマ
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライドマスタ_テーマ_カラースキーマ"
        m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal スキーマ区分 As ppColorSchemeIndex"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Unlike the older ColorScheme check, this reads through
            ' Theme.ThemeColorScheme.Colors. It casts the list element straight to
            ' MsoThemeColorSchemeIndex with CType instead of parsing it first, and any conversion
            ' or lookup failure gives False.
            Return App.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(CType(arrArgments(1), MsoThemeColorSchemeIndex)).RGB = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(CType(arrArgments(1), MsoThemeColorSchemeIndex)).RGB))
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
