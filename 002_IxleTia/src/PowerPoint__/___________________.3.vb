' Checks the font colour of the text in one title master shape against an expected RGB integer. 判定
' compares the colour that the whole text range reports. 判定検査 returns the arguments with that RGB
' value, or the exception message if the shape or its text frame cannot be read. App comes from
' the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class タイトルマスタ_テキスト_フォントの色
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "タイトルマスタ_テキスト_フォントの色"
        m_ArgmentsPattern判定 = "ByVal 色 As Integer,ByVal 図形番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

            ' Element 1 picks the shape by its one-based index, and element 0 is compared with the
            ' RGB value through VB's runtime conversion. For example, an expected 255 matches pure
            ' red text. A shape without a text frame throws, which gives False.
            Return App.ActivePresentation.TitleMaster.Shapes(Integer.Parse(CStr(arrArgments(1)))).TextFrame.TextRange.Font.Color.RGB = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.TitleMaster.Shapes(Integer.Parse(CStr(arrArgments(1)))).TextFrame.TextRange.Font.Color.RGB))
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
