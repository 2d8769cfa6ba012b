' Checks the bold state of one paragraph in a shape's text against an expected MsoTriState value.
' 判定 returns the match, and 判定検査 reports the actual Bold value.
Namespace PowerPoint基準
    Public Class テキスト_太字_段落指定
        Inherits Office基準
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "テキスト_太字_段落指定"
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Indices run 3 slide, 2 shape, 1 paragraph and 0 expected state, with -1 passed
                ' as the Paragraphs length. Bold is an MsoTriState, so the argument must convert
                ' to its number: msoTrue is -1 and msoFalse is 0. A paragraph that is only partly
                ' bold gives msoMixed and matches neither.
                Return (App.ActivePresentation.Slides(Integer.Parse(vArgment(3))).Shapes(Integer.Parse(vArgment(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(1)), -1).Font.Bold = vArgment(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(vArgment(3))).Shapes(Integer.Parse(vArgment(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(1)), -1).Font.Bold)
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
