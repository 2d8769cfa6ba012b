' Checks the font size of one paragraph in a shape's text against an expected size. 判定 returns
' whether they are equal, and 判定検査 reports the measured size.
Namespace PowerPoint基準
    Public Class テキスト_フォントサイズ_段落指定
        Inherits Office基準
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "テキスト_フォントサイズ_段落指定"
            m_ArgmentsPattern判定 = "ByVal フォントサイズ As String, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Indices run 3 slide, 2 shape, 1 paragraph and 0 size, with -1 passed as the
                ' Paragraphs length. The expected size is parsed with Single.Parse under the
                ' current culture and compared exactly, so "18" matches 18 points but not 18.5.
                Return (App.ActivePresentation.Slides(Integer.Parse(vArgment(3))).Shapes(Integer.Parse(vArgment(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(1)), -1).Font.Size = Single.Parse(vArgment(0)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(vArgment(3))).Shapes(Integer.Parse(vArgment(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(vArgment(1)), -1).Font.Size)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Both checks use this property, so every lookup starts from this application's active
        ''' presentation.
        ''' </summary>
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
