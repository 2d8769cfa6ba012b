' Checks whether the text of a given shape on a given slide is italic. It compares
' TextRange.Font.Italic, an MsoTriState, with the expected state. The arguments come in the order
' expected state, shape number, slide number. 判定 returns the match, and 判定検査 reports the current
' state as an Integer.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class テキスト_斜体
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "テキスト_斜体"
        m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' The slide index is AL(2) and the shape index is AL(1), both parsed as Integer. A shape with
    ''' no text frame, or any other exception, yields False.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActivePresentation.Slides(Integer.Parse(AL(2))).Shapes(Integer.Parse(AL(1))).TextFrame.TextRange.Font.Italic = AL(0))

        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' On failure the report carries the exception message in place of the state.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(AL(2))).Shapes(Integer.Parse(AL(1))).TextFrame.TextRange.Font.Italic))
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
