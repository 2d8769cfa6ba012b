' Three paragraph checks read text formatting from one shape on a slide of the active presentation
' and compare it with an expected value. Each parses its argument string with the stored pattern
' and reads items by position, with the expected value first and the slide number last. 判定 turns
' any exception, such as a shape with no text frame or an index past the end, into False. 判定検査
' reports either the live value or the exception message through Get判定検査.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' Compares the alignment of one numbered paragraph in a shape's text with the expected
    ''' PpParagraphAlignment value, which is given as a number.
    ''' </summary>
    Public Class 段落_配置_段落指定
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_配置_段落指定"
            m_ArgmentsPattern判定 = "ByVal 配置 As PpParagraphAlignment, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Paragraphs(n) picks a single paragraph, counted from 1, so other paragraphs in
                ' the same shape do not affect the result.
                Return (App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(3))).Shapes.Item(Integer.Parse(s.Item(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(s.Item(1))).ParagraphFormat.Alignment = s.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' CInt turns the alignment enumeration into its number, so the report shows the
                ' same numeric form that the argument uses.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(3))).Shapes.Item(Integer.Parse(s.Item(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(s.Item(1))).ParagraphFormat.Alignment))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
    ''' <summary>
    ''' Compares SpaceBefore of the shape's whole text range, not of a single paragraph, with the
    ''' expected Single value.
    ''' </summary>
    Public Class 段落_間隔_段落前
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_間隔_段落前"
            m_ArgmentsPattern判定 = "ByVal 間隔 As Single, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads ParagraphFormat on the full TextRange, so the result depends on every
                ' paragraph in the shape, unlike the 段落指定 variant, which reads just one.
                Return (App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(1))).TextFrame.TextRange.ParagraphFormat.SpaceBefore = s.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(1))).TextFrame.TextRange.ParagraphFormat.SpaceBefore)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
    ''' <summary>
    ''' Runs the same SpaceBefore test on one paragraph only; this adds 段落番号 as item 1 and moves the
    ''' shape and slide numbers to items 2 and 3.
    ''' </summary>
    Public Class 段落_間隔_段落前_段落指定
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_間隔_段落前_段落指定"
            m_ArgmentsPattern判定 = "ByVal 間隔 As Single, ByVal 段落番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Equality on the Single value is exact, so an expected 6 matches only a
                ' SpaceBefore of exactly 6.
                Return (App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(3))).Shapes.Item(Integer.Parse(s.Item(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(s.Item(1))).ParagraphFormat.SpaceBefore = s.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(3))).Shapes.Item(Integer.Parse(s.Item(2))).TextFrame.TextRange.Paragraphs(Integer.Parse(s.Item(1))).ParagraphFormat.SpaceBefore)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
End Namespace
