' Checks the bullet character of one paragraph in one shape on one slide of the active
' presentation against an expected character code. The four arguments locate the paragraph from
' the inside out, with the code first and the slide last. 判定 compares the codes, and 判定検査 reports
' the actual code or the exception message. App supplies the application from the shared
' PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class 段落_箇条書きと段落番号_行頭文字_段落指定
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "段落_箇条書きと段落番号_行頭文字_段落指定"
        m_ArgmentsPattern判定 = "ByVal 文字番号 As Integer, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The indexes are read in reverse of the pattern: element 3 selects the slide, 2 the
            ' shape, and 1 the paragraph, and only then is element 0 compared with
            ' Bullet.Character. A paragraph number past the end, or a shape without text, throws,
            ' which gives False.
            Return App.ActivePresentation.Slides(Integer.Parse(CStr(arrArgments(3)))).Shapes(Integer.Parse(CStr(arrArgments(2)))).TextFrame.TextRange.Paragraphs(Integer.Parse(CStr(arrArgments(1)))).ParagraphFormat.Bullet.Character = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The report shows the character as its numeric code, not as the glyph, so compare it
            ' with 文字番号 as a number.
            Return Get判定検査(Argments, CStr(App.ActivePresentation.Slides(Integer.Parse(CStr(arrArgments(3)))).Shapes(Integer.Parse(CStr(arrArgments(2)))).TextFrame.TextRange.Paragraphs(Integer.Parse(CStr(arrArgments(1)))).ParagraphFormat.Bullet.Character))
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
