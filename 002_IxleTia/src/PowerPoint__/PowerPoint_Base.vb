' Each class here checks one property of the active PowerPoint presentation against expected
' values given as an argument string. A class's constructor stores its ID and its 判定 argument
' pattern. 判定 and 判定検査 both parse the argument string through CommonCode.GetArgments with that
' pattern, then read the list items by position in the pattern's order. 判定 returns True only when
' the live value matches, and turns any exception into False. 判定検査 passes the live value, or the
' exception message, to Get判定検査 to build a report. The application object comes from the
' PowerPoint構造 given at construction.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' Compares the active presentation's PageSetup.SlideSize with the single integer argument, so
    ''' the expected value is given as the number of a slide size enumeration member.
    ''' </summary>
    Public Class スライドのサイズ
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スライドのサイズ"
            m_ArgmentsPattern判定 = "ByVal サイズ As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        ''' <summary>
        ''' Reads the application through the shared structure on each access, so a check sees
        ''' whichever presentation is active when it is called.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' If no presentation is active, or the argument cannot be parsed, this throws and
                ' the check yields False; item 0 is the only pattern parameter.
                Return (App.ActivePresentation.PageSetup.SlideSize = s(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual slide size whatever the expected value is, so the report
                ' shows what 判定 compared against.
                Return Get判定検査(Argments, App.ActivePresentation.PageSetup.SlideSize)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
    ''' <summary>
    ''' Checks the active presentation's Saved flag against the Boolean argument; for example, an
    ''' expected True passes only when there are no unsaved changes.
    ''' </summary>
    Public Class プレゼンテーション_保存済み
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "プレゼンテーション_保存済み"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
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
                Return (App.ActivePresentation.Saved = s(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Saved)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
    ''' <summary>
    ''' Checks the Type of one shape, addressed by slide number and then shape number, against the
    ''' expected integer; for example, items 1, 3, 2 read shape 3 on slide 2 and compare its type
    ''' with 1.
    ''' </summary>
    Public Class 図形_種類
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_種類"
            m_ArgmentsPattern判定 = "ByVal 種類 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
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
                ' Indices are converted with Integer.Parse before indexing the 1-based Slides and
                ' Shapes collections; a non-numeric or out-of-range index throws, which gives
                ' False.
                Return (App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(1))).Type = s.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(1))).Type)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
    ''' <summary>
    ''' Matches the text of one comment reply with the VB Like operator, so the expected string is a
    ''' pattern in which * and ? act as wildcards; a string without wildcards must match the whole
    ''' text.
    ''' </summary>
    Public Class コメント_返信_文字列_Like
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コメント_返信_文字列_Like"
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 返信番号 As Integer, ByVal コメント番号 As Integer, ByVal スライド番号 As Integer"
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
                ' Walks slide item 3, then comment item 2, then reply item 1; a slide with fewer
                ' comments, or a comment with fewer replies, throws and gives False.
                Return (App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(3))).Comments.Item(Integer.Parse(s.Item(2))).Replies.Item(Integer.Parse(s.Item(1))).Text Like s.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(3))).Comments.Item(Integer.Parse(s.Item(2))).Replies.Item(Integer.Parse(s.Item(1))).Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
End Namespace
