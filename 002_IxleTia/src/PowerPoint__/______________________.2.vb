' Checks the bullet number of a single paragraph inside a shape's text on a given slide. The
' argument text lists four values read by position: expected number, paragraph index, shape index
' and slide index. 判定 compares Bullet.Number with the first value, and 判定検査 reports the
' paragraph's current number or the error message.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class 段落_箇条書きと段落番号_段落番号_段落指定
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "段落_箇条書きと段落番号_段落番号_段落指定"
        m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' The slide is AL(3) and the shape AL(2). Paragraphs takes AL(1) as the start paragraph with
    ''' -1 as the length. Any exception on this path makes the result False.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActivePresentation.Slides(Integer.Parse(AL(3))).Shapes(Integer.Parse(AL(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(AL(1)), -1).ParagraphFormat.Bullet.Number = AL(0))

        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' Bullet.Number goes to Get判定検査 without CInt, unlike the type checks.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(AL(3))).Shapes(Integer.Parse(AL(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(AL(1)), -1).ParagraphFormat.Bullet.Number)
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
