' Checks the font size of a paragraph in one slide master shape, within a chosen design, against
' an expected size. 判定 parses the expected size and compares it exactly with Font.Size of the
' paragraph range. 判定検査 reports the actual size, or the exception message when the design, shape
' or paragraph lookup fails. App comes from the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライドマスタ_テキスト_フォントサイズ_段落指定
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライドマスタ_テキスト_フォントサイズ_段落指定"
        m_ArgmentsPattern判定 = "ByVal サイズ As Single,ByVal 段落番号 As Integer,ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The lookup walks Designs(element 3), then SlideMaster.Shapes(element 2), then
            ' Paragraphs(element 1, -1). The expected value is parsed as a Single, so an expected
            ' 24 matches only a size that equals 24 exactly, and text that will not parse ends in
            ' False.
            Return Single.Parse(CStr(arrArgments(0))) = App.ActivePresentation.Designs(Integer.Parse(CStr(arrArgments(3)))).SlideMaster.Shapes(Integer.Parse(CStr(arrArgments(2)))).TextFrame.TextRange.Paragraphs(Integer.Parse(CStr(arrArgments(1))), -1).Font.Size
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' This uses the same Paragraphs(start, -1) call as 判定, so the reported size is the
            ' very value that 判定 compares.
            Return Get判定検査(Argments, CStr(App.ActivePresentation.Designs(Integer.Parse(CStr(arrArgments(3)))).SlideMaster.Shapes(Integer.Parse(CStr(arrArgments(2)))).TextFrame.TextRange.Paragraphs(Integer.Parse(CStr(arrArgments(1))), -1).Font.Size))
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
