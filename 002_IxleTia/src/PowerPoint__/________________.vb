' Checks the bullet type of the whole text in a shape on a given slide of the active presentation.
' The arguments come in the order expected type as an Integer, shape number, slide number. 判定
' compares ParagraphFormat.Bullet.Type with the expected value, and 判定検査 reports the current type
' as an Integer.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class 段落_箇条書きと段落番号_タイプ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "段落_箇条書きと段落番号_タイプ"
        m_ArgmentsPattern判定 = "ByVal タイプ As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' The lookup parses AL(2) as the slide and AL(1) as the shape. Any exception on that path,
    ''' such as a shape without text, makes the result False.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActivePresentation.Slides(Integer.Parse(AL(2))).Shapes(Integer.Parse(AL(1))).TextFrame.TextRange.ParagraphFormat.Bullet.Type = AL(0))

        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' The same lookup feeds the report; if it throws, the exception message is reported instead of
    ''' the type.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(AL(2))).Shapes(Integer.Parse(AL(1))).TextFrame.TextRange.ParagraphFormat.Bullet.Type))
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
