' Checks the bullet type of a single paragraph inside a shape's text on a given slide. The
' arguments come in the order expected type, paragraph number, shape number, slide number. 判定
' compares the paragraph's Bullet.Type with the expected value, and 判定検査 reports the current type
' as an Integer or an error message.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class 段落_箇条書きと段落番号_タイプ_段落指定
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "段落_箇条書きと段落番号_タイプ_段落指定"
        m_ArgmentsPattern判定 = "ByVal タイプ As Integer,ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' Paragraphs is called with AL(1) as the start paragraph and -1 as the length. Slide and shape
    ''' come from AL(3) and AL(2). An out-of-range index or a parse failure is caught and gives
    ''' False.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActivePresentation.Slides(Integer.Parse(AL(3))).Shapes(Integer.Parse(AL(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(AL(1)), -1).ParagraphFormat.Bullet.Type = AL(0))

        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' On success the same paragraph lookup supplies the report value through CInt.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(AL(3))).Shapes(Integer.Parse(AL(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(AL(1)), -1).ParagraphFormat.Bullet.Type))
        Catch ex As Exception
            判定検査 = Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As PowerPoint.Application
        Get
            App = m_Office構造.App
        End Get
    End Property
End Class
End Namespace
