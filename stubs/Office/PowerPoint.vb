' Stand-in for Office (no Office on these machines): PowerPoint (Microsoft.Office.Interop.PowerPoint) and the
' Microsoft Graph chart server of an embedded chart (Microsoft.Office.Interop.Graph).
' Plain objects: presentations, slides, masters and shapes keep in memory what is set on them (text as
' paragraphs with their font and format, position, size, fill, layout); nothing is rendered, no .pptx is read.
' The slide show is driven through SlideShowSettings.Run, SlideShowView.Next/Previous/GotoSlide/Exit and
' Slide.Select, which raise the application's events as PowerPoint does.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint
    Public Delegate Sub EApplication_SlideShowBeginEventHandler(Wn As SlideShowWindow)
    Public Delegate Sub EApplication_SlideShowNextSlideEventHandler(Wn As SlideShowWindow)
    Public Delegate Sub EApplication_SlideShowEndEventHandler(Pres As Presentation)
    Public Delegate Sub EApplication_SlideSelectionChangedEventHandler(SldRange As SlideRange)

    <ProgId("PowerPoint.Application")>
    Public Class Application
        Public Event SlideShowBegin As EApplication_SlideShowBeginEventHandler
        Public Event SlideShowNextSlide As EApplication_SlideShowNextSlideEventHandler
        Public Event SlideShowEnd As EApplication_SlideShowEndEventHandler
        Public Event SlideSelectionChanged As EApplication_SlideSelectionChangedEventHandler
        Public ReadOnly Property Presentations As New Presentations(Me)
        Public Property Visible As MsoTriState
        Public Property DisplayGridLines As MsoTriState
        Public ReadOnly Property CommandBars As New CommandBars
        Friend m_Active As Presentation
        Public ReadOnly Property ActivePresentation As Presentation
            Get
                If m_Active Is Nothing Then Throw New COMException("Application.ActivePresentation : Invalid request.  There is no active presentation.")
                Return m_Active
            End Get
        End Property
        Public ReadOnly Property ActiveWindow As DocumentWindow
            Get
                Return ActivePresentation.Window
            End Get
        End Property
        ''' <summary>
        ''' Quit only closes the presentations, and the Application object stays usable, where
        ''' PowerPoint exits.
        ''' </summary>
        Public Sub Quit()
            For Each p In Presentations.List.ToArray()
                p.Close()
            Next
        End Sub
        Friend Sub OnSlideShowBegin(w As SlideShowWindow)
            RaiseEvent SlideShowBegin(w)
        End Sub
        Friend Sub OnSlideShowNextSlide(w As SlideShowWindow)
            RaiseEvent SlideShowNextSlide(w)
        End Sub
        Friend Sub OnSlideShowEnd(p As Presentation)
            RaiseEvent SlideShowEnd(p)
        End Sub
        Friend Sub OnSlideSelectionChanged(r As SlideRange)
            RaiseEvent SlideSelectionChanged(r)
        End Sub
    End Class

    Public Class Presentations
        Inherits Items(Of Presentation)
        Private ReadOnly App As Application
        Friend Sub New(app As Application)
            Me.App = app
        End Sub
        ''' <summary>
        ''' The file is neither read nor checked, so any name opens as a presentation with no
        ''' slides, where PowerPoint raises an error for a missing file. ReadOnly, Untitled and
        ''' WithWindow are ignored.
        ''' </summary>
        Public Function Open(FileName As String, Optional [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional Untitled As MsoTriState = MsoTriState.msoFalse, Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Dim p = Add(New Presentation(App) With {.FullName = IO.Path.GetFullPath(FileName)})
            App.m_Active = p
            Return p
        End Function
        Friend Sub Remove(p As Presentation)
            List.Remove(p)
            If App.m_Active Is p Then App.m_Active = List.LastOrDefault()
        End Sub
    End Class

    Public Class Presentation
        Friend ReadOnly App As Application
        Public Property FullName As String = ""
        Public Property Saved As MsoTriState = MsoTriState.msoTrue
        Public Property GridDistance As Single = 5.67F
        Public ReadOnly Property Slides As New Slides(Me)
        Public ReadOnly Property Designs As New Designs
        Public ReadOnly Property SlideShowSettings As SlideShowSettings
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property ColorSchemes As New ColorSchemes
        Public ReadOnly Property PublishObjects As New PublishObjects
        Public ReadOnly Property WebOptions As New WebOptions
        ''' <summary>
        ''' A title master is always present here, while PowerPoint raises an error on TitleMaster
        ''' when the presentation has none.
        ''' </summary>
        Public Property TitleMaster As New Master
        ''' <summary>
        ''' This is Nothing when no show runs, where PowerPoint raises an error on reading it.
        ''' </summary>
        Public Property SlideShowWindow As SlideShowWindow
        Friend ReadOnly Window As New DocumentWindow
        Friend Sub New(app As Application)
            Me.App = app
            SlideShowSettings = New SlideShowSettings(Me)
            Designs.Add(New Design)
            PublishObjects.Add(New PublishObject)
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return IO.Path.GetFileName(FullName)
            End Get
        End Property
        Public ReadOnly Property SlideMaster As Master
            Get
                Return Designs(1).SlideMaster
            End Get
        End Property
        ''' <summary>
        ''' Writes no file, so only Saved is set.
        ''' </summary>
        Public Sub Save()
            Saved = MsoTriState.msoTrue
        End Sub
        Public Sub Close()
            App.Presentations.Remove(Me)
        End Sub
        ''' <summary>
        ''' Type is ignored, so comments are cleared for every type and document properties never
        ''' are.
        ''' </summary>
        Public Sub RemoveDocumentInformation(Type As PpRemoveDocInfoType)
            For Each s As Slide In Slides
                s.Comments.List.Clear()
            Next
        End Sub
    End Class

    Public Class Slides
        Inherits Items(Of Slide)
        Private ReadOnly Pres As Presentation
        Friend Sub New(p As Presentation)
            Pres = p
        End Sub
        ''' <summary>Inserts a slide with the given layout at Index (1-based), as PowerPoint's Slides.Add.</summary>
        Public Overloads Function Add(Index As Integer, Layout As PpSlideLayout) As Slide
            ' The new slide gets no placeholder shapes for its layout and no Name, where
            ' PowerPoint adds the layout's placeholders and names the slide.
            Dim s = New Slide(Pres) With {.Layout = Layout}
            List.Insert(Index - 1, s)
            Return s
        End Function
    End Class
    Public Class Slide
        Friend ReadOnly Pres As Presentation
        Public Property Name As String
        Public Property Layout As PpSlideLayout = PpSlideLayout.ppLayoutText
        Public Property DisplayMasterShapes As MsoTriState = MsoTriState.msoTrue
        Public Property FollowMasterBackground As MsoTriState = MsoTriState.msoTrue
        Public ReadOnly Property Shapes As New Shapes
        Public ReadOnly Property Background As New ShapeRange
        Public ReadOnly Property Hyperlinks As New Hyperlinks
        Public ReadOnly Property SlideShowTransition As New SlideShowTransition
        Public ReadOnly Property Comments As New Comments
        Public ReadOnly Property ColorScheme As New ColorScheme
        Public ReadOnly Property TimeLine As New TimeLine
        Private m_Notes As SlideRange
        Friend Sub New(p As Presentation)
            Pres = p
        End Sub
        Public ReadOnly Property SlideNumber As Integer
            Get
                Return Pres.Slides.List.IndexOf(Me) + 1
            End Get
        End Property
        Public ReadOnly Property SlideIndex As Integer
            Get
                Return SlideNumber
            End Get
        End Property
        Public ReadOnly Property NotesPage As SlideRange
            Get
                ' The notes page is a lone slide outside Slides, so its SlideNumber is 0 and it
                ' has no placeholders, unlike PowerPoint's notes page.
                If m_Notes Is Nothing Then m_Notes = New SlideRange({New Slide(Pres)})
                Return m_Notes
            End Get
        End Property
        ''' <summary>Selects the slide in the normal view and raises SlideSelectionChanged.</summary>
        Public Sub [Select]()
            Pres.App.OnSlideSelectionChanged(New SlideRange({Me}))
        End Sub
    End Class
    Public Class SlideRange
        Inherits Items(Of Slide)
        Friend Sub New(slides As IEnumerable(Of Slide))
            MyBase.New(slides)
        End Sub
        Public ReadOnly Property SlideNumber As Integer
            Get
                Return List(0).SlideNumber
            End Get
        End Property
    End Class

    Public Class Design
        Public Property Name As String
        Public ReadOnly Property SlideMaster As New Master
    End Class
    Public Class Designs
        Inherits Items(Of Design)
    End Class
    Public Class Master
        Public ReadOnly Property Shapes As New Shapes
        Public ReadOnly Property HeadersFooters As New HeadersFooters
        Public ReadOnly Property TimeLine As New TimeLine
        Public ReadOnly Property Background As New ShapeRange
        Public ReadOnly Property ColorScheme As New ColorScheme
        Public ReadOnly Property Theme As New OfficeTheme
    End Class

    Public Class Shape
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Type As MsoShapeType = MsoShapeType.msoAutoShape
        Public Property AutoShapeType As MsoAutoShapeType = MsoAutoShapeType.msoShapeRectangle
        Public Property HasChart As MsoTriState
        Public Property MediaType As PpMediaType
        Public Property VerticalFlip As MsoTriState
        Public Property Table As Table
        Public Property DiagramNode As DiagramNode
        Public ReadOnly Property TextFrame As TextFrame
        Public ReadOnly Property Fill As New FillFormat
        Public ReadOnly Property AnimationSettings As New AnimationSettings
        Public ReadOnly Property GroupItems As New GroupShapes
        Public ReadOnly Property ActionSettings As New ActionSettings
        Public ReadOnly Property OLEFormat As New OLEFormat
        Public ReadOnly Property TextEffect As New TextEffectFormat
        Public Sub New()
            TextFrame = New TextFrame(Me)
        End Sub
    End Class
    Public Class Shapes
        Inherits Items(Of Shape)
        Public ReadOnly Property Placeholders As Placeholders
            Get
                Return New Placeholders(List.Where(Function(s) s.Type = MsoShapeType.msoPlaceholder))
            End Get
        End Property
        Public Function AddTextbox(Orientation As MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            ' Orientation is ignored.
            Return Add(New Shape With {.Type = MsoShapeType.msoTextBox, .Left = Left, .Top = Top, .Width = Width, .Height = Height, .Name = "TextBox " & (Count + 1)})
        End Function
    End Class
    Public Class Placeholders
        Inherits Items(Of Shape)
        Friend Sub New(items As IEnumerable(Of Shape))
            MyBase.New(items)
        End Sub
    End Class
    Public Class GroupShapes
        Inherits Items(Of Shape)
    End Class
    Public Class ShapeRange
        Public ReadOnly Property Fill As New FillFormat
    End Class

    Public Class TextFrame
        Friend ReadOnly Paras As New List(Of TextParagraph)
        Friend ReadOnly Shape As Shape
        Public Property VerticalAnchor As MsoVerticalAnchor = MsoVerticalAnchor.msoAnchorTop
        Public Property MarginLeft As Single = 7.2F
        Friend Sub New(shape As Shape)
            Me.Shape = shape
            Paras.Add(New TextParagraph)
        End Sub
        Public ReadOnly Property TextRange As TextRange
            Get
                Return New TextRange(Me, 0, AllText.Length, Paras.Count)
            End Get
        End Property
        Friend Property AllText As String
            Get
                Return String.Join(vbCr, Paras.Select(Function(p) p.Text))
            End Get
            Set(t As String)
                Dim parts = t.Replace(vbCrLf, vbCr).Split(CChar(vbCr))
                For i = 0 To parts.Length - 1
                    If i >= Paras.Count Then Paras.Add(New TextParagraph(Paras(Paras.Count - 1)))
                    Paras(i).Text = parts(i)
                Next
                If Paras.Count > parts.Length Then Paras.RemoveRange(parts.Length, Paras.Count - parts.Length)
            End Set
        End Property
        ''' <summary>Index (0-based) of the paragraph holding character position pos, and that paragraph's start.</summary>
        Friend Function ParaAt(pos As Integer, ByRef start As Integer) As Integer
            start = 0
            For i = 0 To Paras.Count - 1
                If pos <= start + Paras(i).Text.Length OrElse i = Paras.Count - 1 Then Return i
                start += Paras(i).Text.Length + 1
            Next
            Return 0
        End Function
    End Class
    Friend Class TextParagraph
        Friend Text As String = ""
        Friend ReadOnly Font As New Font
        Friend ReadOnly Format As New ParagraphFormat
        Friend Sub New(Optional model As TextParagraph = Nothing)
            If model IsNot Nothing Then Font.CopyFrom(model.Font) : Format.Alignment = model.Format.Alignment
        End Sub
    End Class
    Public Class TextRange
        Private ReadOnly Frame As TextFrame
        Private ReadOnly Start As Integer
        Private m_Length As Integer
        Public ReadOnly Property Count As Integer
        Friend Sub New(frame As TextFrame, start As Integer, length As Integer, count As Integer)
            Me.Frame = frame
            Me.Start = start
            m_Length = length
            Me.Count = count
        End Sub
        Private ReadOnly Property First As TextParagraph
            Get
                Return Frame.Paras(Frame.ParaAt(Start, 0))
            End Get
        End Property
        Public Property Text As String
            Get
                Dim t = Frame.AllText
                Return t.Substring(Math.Min(Start, t.Length), Math.Max(0, Math.Min(m_Length, t.Length - Start)))
            End Get
            Set(value As String)
                Dim t = Frame.AllText
                Frame.AllText = t.Substring(0, Start) & value & t.Substring(Math.Min(Start + m_Length, t.Length))
                m_Length = value.Length
            End Set
        End Property
        ''' <summary>
        ''' Font and ParagraphFormat come from the range's first paragraph, so setting them on a
        ''' multi-paragraph range changes only that paragraph, where PowerPoint formats the whole
        ''' range.
        ''' </summary>
        Public ReadOnly Property Font As Font
            Get
                Return First.Font
            End Get
        End Property
        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return First.Format
            End Get
        End Property
        ''' <summary>Left edge of the text: the shape's left plus the frame's left margin (no layout is done).</summary>
        Public ReadOnly Property BoundLeft As Single
            Get
                Return Frame.Shape.Left + Frame.MarginLeft
            End Get
        End Property
        ''' <summary>Paragraphs Start..Start+Length-1 of this range (-1: all, or one when Length is left out).</summary>
        Public Function Paragraphs(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange
            Dim ps0 = 0, first = Frame.ParaAt(Me.Start, ps0), last = Frame.ParaAt(Me.Start + Math.Max(m_Length - 1, 0), 0)
            Dim a = If(Start = -1, first, first + Start - 1), b = If(Start = -1, last, If(Length = -1, a, a + Length - 1))
            b = Math.Min(b, Frame.Paras.Count - 1)
            If a > b Then Return New TextRange(Frame, Frame.AllText.Length, 0, 0)
            Dim s = 0
            For i = 0 To a - 1
                s += Frame.Paras(i).Text.Length + 1
            Next
            Dim e = s
            For i = a To b
                e += Frame.Paras(i).Text.Length + If(i < Frame.Paras.Count - 1, 1, 0)
            Next
            Return New TextRange(Frame, s, e - s, b - a + 1)
        End Function
        ''' <summary>Characters Start..Start+Length-1 of this range (1-based).</summary>
        Public Function Characters(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange
            If Start = -1 Then Return New TextRange(Frame, Me.Start, m_Length, m_Length)
            Dim s = Me.Start + Start - 1, l = Math.Max(0, Math.Min(If(Length = -1, 1, Length), m_Length - Start + 1))
            Return New TextRange(Frame, s, l, l)
        End Function
    End Class
    Public Class Font
        Public Property Name As String = "ＭＳ Ｐゴシック"
        Public Property Size As Single = 18
        Public Property Bold As MsoTriState
        Public Property Italic As MsoTriState
        Public Property Underline As MsoTriState
        Public Property Shadow As MsoTriState
        Public ReadOnly Property Color As New ColorFormat
        Friend Sub CopyFrom(f As Font)
            Name = f.Name : Size = f.Size : Bold = f.Bold : Italic = f.Italic : Underline = f.Underline : Shadow = f.Shadow : Color.RGB = f.Color.RGB
        End Sub
    End Class
    Public Class ParagraphFormat
        Public Property Alignment As PpParagraphAlignment = PpParagraphAlignment.ppAlignLeft
        Public Property SpaceBefore As Single
        Public Property SpaceWithin As Single = 1
        Public Property LineRuleWithin As MsoTriState = MsoTriState.msoTrue
        Public ReadOnly Property Bullet As New BulletFormat
    End Class
    Public Class BulletFormat
        Public Property Character As Integer
        Public Property Type As PpBulletType
        Public Property Number As Integer
    End Class

    Public Class ColorFormat
        Public Property RGB As Integer
        Public Property SchemeColor As PpColorSchemeIndex
    End Class
    Public Class FillFormat
        Public ReadOnly Property ForeColor As New ColorFormat
        Public Property GradientColorType As MsoGradientColorType
        Public Property GradientStyle As MsoGradientStyle
        Public Property PresetGradientType As MsoPresetGradientType
        Public Property Transparency As Single
        Public Property Type As MsoFillType = MsoFillType.msoFillSolid
        Public Property Visible As MsoTriState = MsoTriState.msoTrue
    End Class
    Public Class LineFormat
        Public Property Weight As Single = 0.75F
    End Class
    Public Class ColorScheme
        Private ReadOnly m As New Dictionary(Of Integer, RGBColor)
        Default Public ReadOnly Property Colors(SchemeColor As PpColorSchemeIndex) As RGBColor
            Get
                If Not m.ContainsKey(SchemeColor) Then m(SchemeColor) = New RGBColor
                Return m(SchemeColor)
            End Get
        End Property
    End Class
    Public Class ColorSchemes
        Inherits Items(Of ColorScheme)
    End Class
    Public Class RGBColor
        Public Property RGB As Integer
    End Class
    Public Class TextEffectFormat
        Public Property PresetTextEffect As MsoPresetTextEffect
    End Class
    Public Class OLEFormat
        Public Property [Object] As Object
    End Class

    Public Class Table
        Public ReadOnly Property Rows As New Rows
        Public ReadOnly Property Columns As New Columns
        Private ReadOnly Cells As New Dictionary(Of String, Cell)
        ''' <summary>
        ''' Rows.Count and Columns.Count are plain settable numbers here, tied to no cells, and
        ''' nothing checks the bounds, so any Row and Column give a cell, where PowerPoint raises an
        ''' error for a cell outside the table.
        ''' </summary>
        Public Function Cell(Row As Integer, Column As Integer) As Cell
            Dim k = Row & "," & Column
            If Not Cells.ContainsKey(k) Then Cells(k) = New Cell
            Return Cells(k)
        End Function
    End Class
    Public Class Rows
        Public Property Count As Integer
    End Class
    Public Class Columns
        Public Property Count As Integer
    End Class
    Public Class Cell
        Public ReadOnly Property Shape As New Shape
        Public ReadOnly Property Borders As New Borders
    End Class
    Public Class Borders
        Private ReadOnly m As New Dictionary(Of Integer, LineFormat)
        Default Public ReadOnly Property Item(BorderType As PpBorderType) As LineFormat
            Get
                If Not m.ContainsKey(BorderType) Then m(BorderType) = New LineFormat
                Return m(BorderType)
            End Get
        End Property
    End Class

    Public Class AnimationSettings
        Public Property EntryEffect As PpEntryEffect
        Public ReadOnly Property PlaySettings As New PlaySettings
    End Class
    Public Class PlaySettings
        Public Property PlayOnEntry As MsoTriState
    End Class
    Public Class ActionSetting
        Public Property Action As PpActionType
    End Class
    Public Class ActionSettings
        Inherits Items(Of ActionSetting)
        Public Sub New()
            Add(New ActionSetting)
            Add(New ActionSetting)
        End Sub
    End Class
    Public Class Diagram
        Public Property Type As MsoDiagramType
    End Class
    Public Class DiagramNode
        Public ReadOnly Property Diagram As New Diagram
    End Class
    Public Class TimeLine
        Public ReadOnly Property MainSequence As New Sequence
    End Class
    Public Class Sequence
        Inherits Items(Of Effect)
    End Class
    Public Class Effect
        Public Property EffectType As MsoAnimEffect
    End Class

    Public Class HeadersFooters
        Public ReadOnly Property DateAndTime As New HeaderFooter
        Public ReadOnly Property Footer As New HeaderFooter
        Public ReadOnly Property SlideNumber As New HeaderFooter
        Public Property DisplayOnTitleSlide As MsoTriState = MsoTriState.msoTrue
    End Class
    Public Class HeaderFooter
        Public Property Visible As MsoTriState
        Public Property Text As String = ""
        Public Property UseFormat As MsoTriState
    End Class
    Public Class Hyperlink
        Public Property Address As String = ""
        Public Property ScreenTip As String = ""
        Public Property TextToDisplay As String = ""
        Public Property Type As MsoHyperlinkType
    End Class
    Public Class Hyperlinks
        Inherits Items(Of Hyperlink)
    End Class
    Public Class Comment
        Public Property Text As String = ""
        Public ReadOnly Property Replies As New Comments
    End Class
    Public Class Comments
        Inherits Items(Of Comment)
    End Class

    Public Class SlideShowSettings
        Private ReadOnly Pres As Presentation
        Public ReadOnly Property NamedSlideShows As New NamedSlideShows
        ''' <summary>
        ''' No timer runs here, so AdvanceMode and each slide's AdvanceTime are kept but never move
        ''' the show.
        ''' </summary>
        Public Property AdvanceMode As PpSlideShowAdvanceMode = PpSlideShowAdvanceMode.ppSlideShowUseSlideTimings
        Public Property StartingSlide As Integer = 1
        Public Property EndingSlide As Integer
        Public Property RangeType As PpSlideShowRangeType = PpSlideShowRangeType.ppShowAll
        Public Property ShowType As PpSlideShowType = PpSlideShowType.ppShowTypeSpeaker
        Public Property ShowWithNarration As MsoTriState = MsoTriState.msoTrue
        Friend Sub New(p As Presentation)
            Pres = p
        End Sub
        ''' <summary>Starts the show (from StartingSlide when RangeType is a slide range) and raises SlideShowBegin.</summary>
        Public Function Run() As SlideShowWindow
            Dim w = New SlideShowWindow(Pres)
            ' A named show starts at slide 1 over all slides, and EndingSlide is ignored, so the
            ' show always runs on to the last slide.
            w.View.Position = If(RangeType = PpSlideShowRangeType.ppShowSlideRange, StartingSlide, 1)
            Pres.SlideShowWindow = w
            Pres.App.OnSlideShowBegin(w)
            Return w
        End Function
    End Class
    Public Class NamedSlideShow
        Public Property Name As String = ""
        Public Property SlideIDs As Object
    End Class
    Public Class NamedSlideShows
        Inherits Items(Of NamedSlideShow)
    End Class
    Public Class SlideShowTransition
        Public Property AdvanceOnTime As MsoTriState
        Public Property AdvanceTime As Single
        Public Property EntryEffect As PpEntryEffect
        Public Property Hidden As MsoTriState
        Public Property Speed As PpTransitionSpeed = PpTransitionSpeed.ppTransitionSpeedFast
    End Class
    Public Class SlideShowWindow
        Public ReadOnly Property View As SlideShowView
        Public ReadOnly Property Presentation As Presentation
        Friend Sub New(p As Presentation)
            Presentation = p
            View = New SlideShowView(Me)
        End Sub
    End Class
    Public Class SlideShowView
        Private ReadOnly Window As SlideShowWindow
        Friend Position As Integer = 1
        Public Property PointerType As PpSlideShowPointerType = PpSlideShowPointerType.ppSlideShowPointerAutoArrow
        Public ReadOnly Property PointerColor As New ColorFormat
        Friend Sub New(w As SlideShowWindow)
            Window = w
        End Sub
        Public ReadOnly Property CurrentShowPosition As Integer
            Get
                Return Position
            End Get
        End Property
        ''' <summary>
        ''' This goes straight to the next slide, without stepping animations and without skipping
        ''' hidden slides (SlideShowTransition.Hidden), as PowerPoint does.
        ''' </summary>
        Public Sub [Next]()
            GotoSlide(Position + 1)
        End Sub
        Public Sub Previous()
            GotoSlide(Position - 1)
        End Sub
        ''' <summary>Moves the show to slide Index and raises SlideShowNextSlide; past the last slide the show ends.</summary>
        Public Sub GotoSlide(Index As Integer)
            If Index > Window.Presentation.Slides.Count Then
                [Exit]()
                Return
            End If
            Position = Math.Max(1, Index)
            Window.Presentation.App.OnSlideShowNextSlide(Window)
        End Sub
        Public Sub [Exit]()
            Dim p = Window.Presentation
            p.App.OnSlideShowEnd(p)
            p.SlideShowWindow = Nothing
        End Sub
    End Class

    Public Class DocumentWindow
        Public Property ViewType As PpViewType = PpViewType.ppViewNormal
        Public ReadOnly Property Panes As New Panes
        Public ReadOnly Property View As New View
    End Class
    Public Class Pane
        Public Property ViewType As PpViewType = PpViewType.ppViewSlide
    End Class
    Public Class Panes
        Inherits Items(Of Pane)
        Public Sub New()
            For i = 1 To 3
                Add(New Pane)
            Next
        End Sub
    End Class
    Public Class View
        Public Property Zoom As Integer = 100
    End Class
    Public Class PageSetup
        Public Property SlideSize As PpSlideSizeType = PpSlideSizeType.ppSlideSizeOnScreen
        Public Property SlideOrientation As MsoOrientation = MsoOrientation.msoOrientationHorizontal
    End Class
    Public Class PublishObject
        Public Property SpeakerNotes As MsoTriState
    End Class
    Public Class PublishObjects
        Inherits Items(Of PublishObject)
    End Class
    Public Class WebOptions
        Public Property HTMLVersion As PpHTMLVersion = PpHTMLVersion.ppHTMLv4
    End Class

    Public Enum PpSlideLayout
        ppLayoutTitle = 1
        ppLayoutText = 2
        ppLayoutTwoColumnText = 3
        ppLayoutTable = 4
        ppLayoutChart = 8
        ppLayoutTitleOnly = 11
        ppLayoutBlank = 12
        ppLayoutCustom = 32
    End Enum
    Public Enum PpViewType
        ppViewSlide = 1
        ppViewSlideMaster = 2
        ppViewNotesPage = 3
        ppViewOutline = 6
        ppViewSlideSorter = 7
        ppViewTitleMaster = 8
        ppViewNormal = 9
        ppViewPrintPreview = 10
    End Enum
    Public Enum PpRemoveDocInfoType
        ppRDIComments = 1
        ppRDIDocumentProperties = 8
        ppRDIAll = 99
    End Enum
    Public Enum PpColorSchemeIndex
        ppBackground = 1
        ppForeground = 2
        ppShadow = 3
        ppTitle = 4
        ppFill = 5
        ppAccent1 = 6
        ppAccent2 = 7
        ppAccent3 = 8
    End Enum
    Public Enum PpMouseActivation
        ppMouseClick = 1
        ppMouseOver = 2
    End Enum
    Public Enum PpSlideShowPointerType
        ppSlideShowPointerNone = 0
        ppSlideShowPointerArrow = 1
        ppSlideShowPointerPen = 2
        ppSlideShowPointerAlwaysHidden = 3
        ppSlideShowPointerAutoArrow = 4
        ppSlideShowPointerEraser = 5
    End Enum
    Public Enum PpEntryEffect
        ppEffectNone = 0
        ppEffectCut = 257
        ppEffectFade = 1793
        ppEffectAppear = 3844
    End Enum
    Public Enum PpParagraphAlignment
        ppAlignLeft = 1
        ppAlignCenter = 2
        ppAlignRight = 3
        ppAlignJustify = 4
        ppAlignDistribute = 5
    End Enum
    Public Enum PpTransitionSpeed
        ppTransitionSpeedSlow = 1
        ppTransitionSpeedMedium = 2
        ppTransitionSpeedFast = 3
    End Enum
    Public Enum PpSlideSizeType
        ppSlideSizeOnScreen = 1
        ppSlideSizeLetterPaper = 2
        ppSlideSizeA4Paper = 3
        ppSlideSizeCustom = 7
    End Enum
    Public Enum PpSlideShowRangeType
        ppShowAll = 1
        ppShowSlideRange = 2
        ppShowNamedSlideShow = 3
    End Enum
    Public Enum PpSlideShowAdvanceMode
        ppSlideShowManualAdvance = 1
        ppSlideShowUseSlideTimings = 2
        ppSlideShowRehearseNewTimings = 3
    End Enum
    Public Enum PpSlideShowType
        ppShowTypeSpeaker = 1
        ppShowTypeWindow = 2
        ppShowTypeKiosk = 3
    End Enum
    Public Enum PpMediaType
        ppMediaTypeOther = 1
        ppMediaTypeSound = 2
        ppMediaTypeMovie = 3
    End Enum
    Public Enum PpHTMLVersion
        ppHTMLv3 = 1
        ppHTMLv4 = 2
        ppHTMLDual = 3
        ppHTMLAutodetect = 4
    End Enum
    Public Enum PpBorderType
        ppBorderTop = 1
        ppBorderLeft = 2
        ppBorderBottom = 3
        ppBorderRight = 4
    End Enum
    Public Enum PpActionType
        ppActionNone = 0
        ppActionNextSlide = 1
        ppActionPreviousSlide = 2
        ppActionFirstSlide = 3
        ppActionLastSlide = 4
        ppActionEndShow = 6
        ppActionHyperlink = 7
        ppActionRunMacro = 8
        ppActionRunProgram = 9
        ppActionPlay = 12
    End Enum
    Public Enum PpBulletType
        ppBulletNone = 0
        ppBulletUnnumbered = 1
        ppBulletNumbered = 2
        ppBulletPicture = 3
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Graph
    ''' <summary>Microsoft Graph, the server of a chart embedded in a slide (Shape.OLEFormat.Object).</summary>
    <ProgId("MSGraph.Application")>
    Public Class Application
        Public ReadOnly Property Chart As Chart
        Public Sub New()
            Chart = New Chart(Me)
        End Sub
    End Class
    Public Class Chart
        Public ReadOnly Property Application As Application
        Public Property ChartType As XlChartType = XlChartType.xlColumnClustered
        Friend Sub New(app As Application)
            Application = app
        End Sub
    End Class
    Public Enum XlChartType
        xlArea = 1
        xlLine = 4
        xlPie = 5
        xlColumnClustered = 51
        xlColumnStacked = 52
        xlBarClustered = 57
        xlXYScatter = -4169
    End Enum
End Namespace
