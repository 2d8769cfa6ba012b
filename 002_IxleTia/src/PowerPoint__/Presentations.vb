' Read-only checks against the PowerPoint application held by the shared PowerPoint構造. Each class
' inherits Office基準, stores an ID and an argument pattern in its constructor, and overrides 判定 and
' 判定検査. 判定 splits the argument string with CommonCode.GetArgments against that pattern, walks from
' the active presentation down to one value and compares it with the expected one, turning any
' exception into False. 判定検査 walks the same path but hands the value actually found, or the
' exception message, to Get判定検査, so a failed check can be reported. None of these classes changes
' the presentation, and their Setup and Remove patterns are empty.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class コメント_文字列_Like
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "コメント_文字列_Like"
        ' Box is read in this pattern's order, so Box(0) is the expected text, Box(1) the comment
        ' number and Box(2) the slide number; the checks use them back to front, walking slide
        ' first and then comment.
        m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal コメント番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Like is the VB wildcard match, with the comment text on the left and Box(0) as the
            ' pattern, e.g. text "Check layout" Like "Check*" gives True; a slide or comment
            ' number outside the 1-based collections, or one Integer.Parse rejects, throws and
            ' lands in the Catch.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(2)))).Comments(Integer.Parse(CStr(Box(1)))).Text Like Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Unlike 判定, the text is passed on unmatched, so the report shows what the pattern was
            ' tested against.
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(2)))).Comments(Integer.Parse(CStr(Box(1)))).Text)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Both checks go through this property, which reads App from m_Office構造 on every call instead
    ''' of keeping its own copy.
    ''' </summary>
    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class コメント_数
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "コメント_数"
        m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Comments.Count is compared numerically with Box(0); a slide with no comments gives
            ' 0, so an expected count of 0 passes there.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Comments.Count = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Comments.Count)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class ノート_文字列_Like
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "ノート_文字列_Like"
        ' The walk uses Box(3) for the slide, Box(2) for the notes page, Box(1) for the shape on
        ' that page, and Box(0) as the Like pattern.
        m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 図形番号 As Integer, ByVal ノート番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Any failure along this chain, such as a shape number past the end of the notes
            ' page's Shapes, ends in False rather than an error.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(3)))).NotesPage(Integer.Parse(CStr(Box(2)))).Shapes(Integer.Parse(CStr(Box(1)))).TextFrame.TextRange.Text Like Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(3)))).NotesPage(Integer.Parse(CStr(Box(2)))).Shapes(Integer.Parse(CStr(Box(1)))).TextFrame.TextRange.Text)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class 印刷プレビュー
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "印刷プレビュー"
        ' No arguments are declared, so Argments is only passed through to Get判定検査.
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            ' Only the active window's view is checked; if the application has no active window
            ' the access throws and the result is False.
            Return (App.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewPrintPreview)

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            ' CInt turns the PpViewType into its number, so the report shows the numeric view type
            ' rather than its name.
            Return Get判定検査(Argments, CInt(App.ActiveWindow.ViewType))

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class 図形_グラフ
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形_グラフ"
        ' The pattern declares defaults of 1 for both numbers, so an argument giving only the
        ' expected flag targets the first shape on the first slide.
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal 図形番号 As Integer = 1, Optional ByVal スライド番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' HasChart of shape Box(1) on slide Box(2) is compared with Box(0), the expected flag.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(2)))).Shapes(Integer.Parse(CStr(Box(1)))).HasChart = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(2)))).Shapes(Integer.Parse(CStr(Box(1)))).HasChart)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
