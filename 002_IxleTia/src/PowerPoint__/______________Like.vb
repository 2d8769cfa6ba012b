' Checks the text of one paragraph in a shape against a VB Like wildcard pattern. 判定 returns
' whether it matches, and 判定検査 reports the paragraph text itself, which shows what a failing
' pattern was tested against.
Namespace PowerPoint基準
    Public Class テキスト_文字列_段落指定_Like
        Inherits Office基準
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "テキスト_文字列_段落指定_Like"
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Indices run 3 slide, 2 shape, 1 paragraph and 0 pattern. Like applies the
                ' pattern to the whole paragraph text, so "*total*" passes on any paragraph
                ' containing that word, while a pattern without wildcards must equal the text
                ' under the file's Option Compare setting.
                Return (App.ActivePresentation.Slides(Integer.Parse(vArgment(3))).Shapes(Integer.Parse(vArgment(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(1)), -1).Text Like vArgment(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(vArgment(3))).Shapes(Integer.Parse(vArgment(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(1)), -1).Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
