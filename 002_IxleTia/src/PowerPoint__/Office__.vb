' Checks whether a property of the running PowerPoint instance has an expected value. Each class
' gives its base an ID and a pattern string of parameter declarations. 判定 has GetArgments split
' the caller's argument text against that pattern, walks the interop object model from the active
' presentation or window down to one property, and compares that property with the first argument;
' any exception becomes False. 判定検査 reads the same property and passes it, or the exception
' message, to Get判定検査 together with the raw argument text. App forwards to m_Office構造.App, so
' every check reads whichever application that object holds at call time.
Namespace PowerPoint基準
    ''' <summary>
    ''' Compares the text of one item inside a grouped shape with a Like pattern. The shape
    ''' addressed by 図形番号 must be a group; otherwise GroupItems throws and the check is False.
    ''' </summary>
    Public Class 図表_テキスト_Like
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            ' In every class here, m_Office基準ID is the class name spelled exactly.
            m_Office基準ID = "図表_テキスト_Like"
            ' Arg indices follow the order of names in this string: Arg(0) is the pattern, Arg(1)
            ' the item inside the group, Arg(2) the shape and Arg(3) the slide. Adding or
            ' reordering a name shifts every index used below.
            m_ArgmentsPattern判定 = "ByVal テキスト As String, ByVal アイテム番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like treats *, ?, # and bracket lists as wildcards, so "Title*" matches "Title
                ' slide". Whether case matters depends on the file's Option Compare setting.
                ' Integer.Parse throws on a non-numeric index, and an index past the end of a
                ' collection also throws; both cases land in the Catch.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(3))).Shapes(Integer.Parse(Arg(2))).GroupItems(Integer.Parse(Arg(1))).TextFrame.TextRange.Text Like Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Returns the actual text so a mismatch can be inspected. On failure the exception
                ' message is passed in its place, so a result string is produced whether or not
                ' the lookup succeeded.
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(3))).Shapes(Integer.Parse(Arg(2))).GroupItems(Integer.Parse(Arg(1))).TextFrame.TextRange.Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Every class below repeats this property with the same body, so a change to how the
        ''' application is reached has to be made in each copy.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Checks the diagram type of a shape. DiagramNode exists only for diagram shapes, so any other
    ''' shape makes the check False through the Catch.
    ''' </summary>
    Public Class 図表_種類
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図表_種類"
            m_ArgmentsPattern判定 = "ByVal 種類 As MsoDiagramType, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Arg(0) comes out of an ArrayList typed as Object, so this = is resolved at run
                ' time against whatever value GetArgments stored, not checked at compile time
                ' against MsoDiagramType.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).DiagramNode.Diagram.Type = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Uses the same path as 判定, so the value shown is exactly the one 判定 compared.
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).DiagramNode.Diagram.Type)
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
    ''' <summary>
    ''' Checks how many paragraphs the text of one shape contains.
    ''' </summary>
    Public Class 段落_数
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Paragraphs() with no arguments returns the whole text range split at paragraph
                ' breaks. Two breaks therefore give a Count of 3. A shape without a text frame
                ' throws here and yields False.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.Paragraphs().Count = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.Paragraphs().Count)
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
    ''' <summary>
    ''' Checks the bullet character set on a shape's text.
    ''' </summary>
    Public Class 段落_箇条書きと段落番号_行頭文字
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_箇条書きと段落番号_行頭文字"
            m_ArgmentsPattern判定 = "ByVal 文字番号 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Bullet.Character is a numeric character code, so the expected value is compared
                ' as that number, not as the glyph. The format is read from the shape's entire
                ' text range, not from a single paragraph.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.Bullet.Character = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.Bullet.Character)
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
    ''' <summary>
    ''' Checks the line spacing inside paragraphs of a shape's text.
    ''' </summary>
    Public Class 段落_行間
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_行間"
            m_ArgmentsPattern判定 = "ByVal 行間 As Single, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' SpaceWithin is a Single and the equality is exact. An expected 1.5 matches only
                ' a stored value of exactly 1.5, and a value differing in a low digit fails.
                ' Whether the number means lines or points depends on LineRuleWithin, which
                ' 段落_行間_行単位で設定する checks.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.SpaceWithin = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Passing the raw Single lets the inspection show the exact stored spacing, including any
        ''' fractional digits that made 判定 fail.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.SpaceWithin)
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
    ''' <summary>
    ''' Checks whether the line spacing of a shape's text is measured in lines.
    ''' </summary>
    Public Class 段落_行間_行単位で設定する
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_行間_行単位で設定する"
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' LineRuleWithin is an MsoTriState. When paragraphs in the range disagree,
                ' PowerPoint reports the mixed state, so a check against true or false fails for
                ' mixed text.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.LineRuleWithin = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.LineRuleWithin)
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
    ''' <summary>
    ''' Checks the paragraph alignment of a shape's text.
    ''' </summary>
    Public Class 段落_配置
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落_配置"
            m_ArgmentsPattern判定 = "ByVal 配置 As PpParagraphAlignment, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like the other paragraph checks, this reads the format of the shape's whole text
                ' range. Text whose paragraphs are aligned differently reports a mixed value
                ' rather than any single alignment.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.Alignment = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(2))).Shapes(Integer.Parse(Arg(1))).TextFrame.TextRange.ParagraphFormat.Alignment)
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
    ''' <summary>
    ''' Checks the zoom percentage of the active window's view.
    ''' </summary>
    Public Class 画面_ズーム
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "画面_ズーム"
            m_ArgmentsPattern判定 = "ByVal ズーム As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads ActiveWindow rather than ActivePresentation. With no document window open,
                ' the property access throws and the check is False. The pattern has a single
                ' name, so only Arg(0) is read.
                Return (Me.App.ActiveWindow.View.Zoom = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Arg is built but never used for the lookup, because zoom needs no index. Only
                ' the current value goes to Get判定検査.
                Return Get判定検査(Argments, Me.App.ActiveWindow.View.Zoom)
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
    ''' <summary>
    ''' Checks which view the active window is showing.
    ''' </summary>
    Public Class 画面_表示モード
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "画面_表示モード"
            m_ArgmentsPattern判定 = "ByVal モード As PpViewType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' ViewType is compared with Arg(0) at run time, so the expected value has to match
                ' the numeric PpViewType value the window reports.
                Return (Me.App.ActiveWindow.ViewType = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActiveWindow.ViewType)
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
    ''' <summary>
    ''' Checks the slide ID stored at one position of a custom slide show.
    ''' </summary>
    Public Class 目的別スライドショー_スライドID
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "目的別スライドショー_スライドID"
            ' Arg(1) is the position inside the custom show and Arg(2) selects the show from
            ' NamedSlideShows. The first argument is a slide ID, not a slide number.
            m_ArgmentsPattern判定 = "ByVal スライドID As Integer, ByVal スライド番号 As Integer, ByVal スライドショー番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Unlike the other classes, the expected value is also passed through
                ' Integer.Parse. A non-integer expected value therefore throws and gives False
                ' instead of being compared. SlideIDs is an array indexed directly by position, so
                ' which position is first depends on the array's lower bound.
                Return (Me.App.ActivePresentation.SlideShowSettings.NamedSlideShows(Integer.Parse(Arg(2))).SlideIDs(Integer.Parse(Arg(1))) = Integer.Parse(Arg(0)))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.SlideShowSettings.NamedSlideShows(Integer.Parse(Arg(2))).SlideIDs(Integer.Parse(Arg(1))))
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
    ''' <summary>
    ''' Checks how many slides a custom slide show contains.
    ''' </summary>
    Public Class 目的別スライドショー_スライド数
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "目的別スライドショー_スライド数"
            m_ArgmentsPattern判定 = "ByVal スライド数 As Integer, ByVal スライドショー番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' UBound returns the array's highest index, not a length. With a lower bound of 1
                ' it equals the number of slides; with a lower bound of 0 it is one less. For
                ' example, three IDs stored from index 1 give 3.
                Return (UBound(Me.App.ActivePresentation.SlideShowSettings.NamedSlideShows(Integer.Parse(Arg(1))).SlideIDs) = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The inspected value is the same UBound result that 判定 compares, so the
                ' off-by-one question above applies to what is reported as well.
                Return Get判定検査(Argments, UBound(Me.App.ActivePresentation.SlideShowSettings.NamedSlideShows(Integer.Parse(Arg(1))).SlideIDs))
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
    ''' <summary>
    ''' Checks the name of a custom slide show chosen by its index in NamedSlideShows.
    ''' </summary>
    Public Class 目的別スライドショー_名前
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "目的別スライドショー_名前"
            m_ArgmentsPattern判定 = "ByVal 名前 As String, ByVal スライドショー番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' String = follows Option Compare, as Like does in the first class, so case
                ' sensitivity is set by the file's option and not by this line.
                Return (Me.App.ActivePresentation.SlideShowSettings.NamedSlideShows(Integer.Parse(Arg(1))).Name = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Me.App.ActivePresentation.SlideShowSettings.NamedSlideShows(Integer.Parse(Arg(1))).Name)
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
    ''' <summary>
    ''' Checks the vertical text anchor of one cell in a table shape.
    ''' </summary>
    Public Class 表_セルの垂直文字配置
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "表_セルの垂直文字配置"
            ' Row comes before column and both come before shape and slide. Arg(1) is therefore
            ' the row and Arg(2) the column, matching the order Table.Cell takes them.
            m_ArgmentsPattern判定 = "ByVal 配置 As MsoVerticalAnchor, ByVal 行 As Integer, ByVal 列 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Row and column go through CType instead of Integer.Parse. If an element is the
                ' string "2.6", CType rounds it to 3 where Integer.Parse would throw, so these two
                ' indices accept more input than the shape and slide indices. A shape that holds
                ' no table throws from Table and yields False.
                Return (Me.App.ActivePresentation.Slides(Integer.Parse(Arg(4))).Shapes(Integer.Parse(Arg(3))).Table.Cell(CType(Arg(1), Integer), CType(Arg(2), Integer)).Shape.TextFrame.VerticalAnchor = Arg(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' VerticalAnchor is read from the cell's own Shape and its text frame. That shape
                ' is separate from the table shape addressed by 図形番号.
                Return Get判定検査(Argments, Me.App.ActivePresentation.Slides(Integer.Parse(Arg(4))).Shapes(Integer.Parse(Arg(3))).Table.Cell(CType(Arg(1), Integer), CType(Arg(2), Integer)).Shape.TextFrame.VerticalAnchor)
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
