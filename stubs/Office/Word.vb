' Stand-in for Office (no Office on these machines): Word (Microsoft.Office.Interop.Word).
' Plain objects: a document keeps its text as paragraphs (each with its own font and paragraph format),
' its tables, sections, fields and shapes in memory; nothing is rendered and no .docx is read or written
' (SaveAs2 to a new name makes an empty file of that name, as Excel's SaveAs does).
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Word
    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As New Documents(Me)
        Public Property Visible As Boolean
        Public Property PrintPreview As Boolean
        Public ReadOnly Property CommandBars As New CommandBars
        Public ReadOnly Property Dialogs As New Dialogs
        Public ReadOnly Property Templates As New Templates
        Friend m_Active As Document
        Friend Clipboard As String = ""
        Public ReadOnly Property ActiveDocument As Document
            Get
                If m_Active Is Nothing Then Throw New COMException("This command is not available because no document is open.")
                Return m_Active
            End Get
        End Property
        Public ReadOnly Property ActiveWindow As Window
            Get
                Return ActiveDocument.ActiveWindow
            End Get
        End Property
        Public ReadOnly Property Selection As Selection
            Get
                Return ActiveDocument.ActiveWindow.Selection
            End Get
        End Property
        Public Function MillimetersToPoints(Millimeters As Single) As Single
            Return Millimeters * 72.0F / 25.4F
        End Function
        ''' <summary>
        ''' Quit only closes the open documents, saving them only when SaveChanges is wdSaveChanges,
        ''' and the Application stays usable afterwards. Word instead shuts its process down, and
        ''' with SaveChanges omitted it prompts to save changed documents.
        ''' </summary>
        Public Sub Quit(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            Documents.Close(SaveChanges)
        End Sub
    End Class

    Public Class Documents
        Inherits Items(Of Document)
        Private ReadOnly App As Application
        Friend Sub New(app As Application)
            Me.App = app
        End Sub
        ''' <summary>
        ''' Template, NewTemplate, DocumentType and Visible are ignored, so the new document is
        ''' always empty. Word instead bases the new document on the given template.
        ''' </summary>
        Public Overloads Function Add(Optional Template As Object = Nothing, Optional NewTemplate As Object = Nothing, Optional DocumentType As Object = Nothing, Optional Visible As Object = Nothing) As Document
            Return Activate(New Document(App, "文書" & (Count + 1), ""))
        End Function
        ''' <summary>
        ''' No file is read and none has to exist, so the document opens empty whatever FileName
        ''' names. Word instead loads the file's contents and raises an error when the file is
        ''' missing.
        ''' </summary>
        Public Function Open(FileName As Object, Optional ConfirmConversions As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional AddToRecentFiles As Object = Nothing) As Document
            Dim d = New Document(App, IO.Path.GetFileName(CStr(FileName)), IO.Path.GetDirectoryName(IO.Path.GetFullPath(CStr(FileName))))
            d.ReadOnly = CBool(If([ReadOnly], False))
            Return Activate(d)
        End Function
        Private Function Activate(d As Document) As Document
            List.Add(d)
            App.m_Active = d
            Return d
        End Function
        Friend Sub Remove(d As Document)
            List.Remove(d)
            If App.m_Active Is d Then App.m_Active = List.LastOrDefault()
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            For Each d In List.ToArray()
                d.Close(SaveChanges)
            Next
        End Sub
    End Class

    ''' <summary>A run of paragraphs: the main text, a table cell, a header or footer, a comment, a note or a text box.</summary>
    Friend Class Story
        Friend ReadOnly Paras As New List(Of Paragraph)
        Friend ReadOnly Doc As Document
        Friend Cell As Cell
        Friend Sub New(doc As Document, Optional text As String = "")
            Me.Doc = doc
            SetText(text)
        End Sub
        Friend Function Text() As String
            Return String.Concat(Paras.Select(Function(p) p.Text & vbCr))
        End Function
        Friend Sub SetText(t As String)
            If t.EndsWith(vbCr) Then t = t.Substring(0, t.Length - 1)
            Dim parts = t.Split(CChar(vbCr))
            For i = 0 To parts.Length - 1
                If i >= Paras.Count Then Paras.Add(New Paragraph(Me, If(Paras.Count > 0, Paras(Paras.Count - 1), Nothing)))
                Paras(i).Text = parts(i)
            Next
            If Paras.Count > parts.Length Then Paras.RemoveRange(parts.Length, Paras.Count - parts.Length)
        End Sub
        Friend Function StartOf(p As Paragraph) As Integer
            Dim pos = 0
            For Each q In Paras
                If q Is p Then Exit For
                pos += q.Text.Length + 1
            Next
            Return pos
        End Function
        Friend Function ParasIn(start As Integer, [end] As Integer) As List(Of Paragraph)
            Dim r As New List(Of Paragraph), pos = 0
            For Each p In Paras
                Dim e = pos + p.Text.Length + 1
                If e > start AndAlso (pos < [end] OrElse pos = start) Then r.Add(p)
                pos = e
            Next
            If r.Count = 0 Then r.Add(Paras(Paras.Count - 1))
            Return r
        End Function
        Friend Function All() As Range
            Return New Range(Me, 0, Text().Length)
        End Function
    End Class

    Public Class Document
        Friend ReadOnly App As Application
        Friend ReadOnly Main As Story
        Public Property Name As String
        Public Property Path As String
        ''' <summary>
        ''' Edits to the text never set Saved to False in this stub. In Word, any change to the
        ''' document clears it.
        ''' </summary>
        Public Property Saved As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property Final As Boolean
        Public Property ProtectionType As WdProtectionType = WdProtectionType.wdNoProtection
        Public Property DefaultTabStop As Single = 42
        Public Property SaveFormat As Integer
        Public ReadOnly Property ActiveWindow As Window
        Public ReadOnly Property Tables As New Tables
        Public ReadOnly Property Sections As New Sections
        Public ReadOnly Property InlineShapes As New InlineShapes
        Public ReadOnly Property Shapes As New Shapes
        Public ReadOnly Property Comments As New Comments
        ''' <summary>Fields of every story of the document; Document.Fields shows the main text's.</summary>
        Friend ReadOnly AllFields As New List(Of Field)
        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(AllFields.Where(Function(f) f.Result.Story Is Main), Me)
            End Get
        End Property
        Public ReadOnly Property OMaths As New OMaths
        Public ReadOnly Property Lists As New Lists
        Public ReadOnly Property Endnotes As New Endnotes
        Public ReadOnly Property Background As New Shape
        Public ReadOnly Property Revisions As New Items(Of Object)
        Public ReadOnly Property Styles As New Items(Of Style)
        Public ReadOnly Property Bookmarks As New Items(Of Bookmark)
        Public ReadOnly Property Hyperlinks As New Items(Of Hyperlink)
        ''' <summary>Values set on the built-in properties (Title, Author...), by name.</summary>
        Friend ReadOnly PropertyValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly PropertyNames As String() = {"Title", "Subject", "Author", "Keywords", "Comments", "Template", "Last Author", "Revision Number",
            "Application Name", "Last Print Date", "Creation Date", "Last Save Time", "Total Editing Time", "Number of Pages", "Number of Words",
            "Number of Characters", "Security", "Category", "Format", "Manager", "Company", "Number of Bytes", "Number of Lines", "Number of Paragraphs"}
        ''' <summary>Word's built-in properties in Word's order (22 = Number of Bytes: the size of the file on disk).</summary>
        Public ReadOnly Property BuiltInDocumentProperties As Object
            Get
                Dim r As New DocumentProperties
                For Each n In PropertyNames
                    Dim v As Object = If(PropertyValues.ContainsKey(n), PropertyValues(n), Nothing)
                    Select Case n
                        Case "Number of Bytes" : v = If(IO.File.Exists(FullName), New IO.FileInfo(FullName).Length, 0)
                        Case "Number of Characters" : v = Main.Text().Replace(vbCr, "").Length
                        Case "Number of Paragraphs" : v = Main.Paras.Count
                    End Select
                    r.Add(New DocumentProperty With {.Name = n, .Value = v})
                Next
                Return r
            End Get
        End Property
        Friend Sub New(app As Application, name As String, path As String)
            Me.App = app
            Me.Name = name
            Me.Path = path
            Main = New Story(Me)
            ActiveWindow = New Window(Me)
            Sections.Add(New Section(Me))
        End Sub
        Public ReadOnly Property FullName As String
            Get
                Return If(Path = "", Name, IO.Path.Combine(Path, Name))
            End Get
        End Property
        Public Function Range(Optional Start As Object = Nothing, Optional [End] As Object = Nothing) As Range
            Dim len = Main.Text().Length
            Dim s = If(Start Is Nothing, 0, CInt(Start)), e = If([End] Is Nothing, len, CInt([End]))
            Return New Range(Main, s, Math.Max(s, e))
        End Function
        Public ReadOnly Property Content As Range
            Get
                Return Range()
            End Get
        End Property
        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return New Paragraphs(Main.Paras)
            End Get
        End Property
        Public ReadOnly Property Characters As Characters
            Get
                Return New Characters(Main.Text().Length)
            End Get
        End Property
        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return Sections(1).PageSetup
            End Get
        End Property
        ''' <summary>
        ''' Save only sets Saved and writes nothing to disk. Word instead writes the file, and asks
        ''' for a name if the document was never saved.
        ''' </summary>
        Public Sub Save()
            Saved = True
        End Sub
        ''' <summary>
        ''' A file is created only when none exists at the new name, and it is empty; an existing
        ''' file is left as it is. FileFormat is only recorded in SaveFormat. Word instead writes
        ''' the document's contents in that format.
        ''' </summary>
        Public Sub SaveAs2(Optional FileName As Object = Nothing, Optional FileFormat As Object = Nothing)
            If FileName IsNot Nothing Then
                Name = IO.Path.GetFileName(CStr(FileName))
                Path = IO.Path.GetDirectoryName(IO.Path.GetFullPath(CStr(FileName)))
                If Not IO.File.Exists(FullName) Then IO.File.WriteAllBytes(FullName, {})
            End If
            If FileFormat IsNot Nothing Then SaveFormat = CInt(FileFormat)
            Save()
        End Sub
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional OriginalFormat As Object = Nothing, Optional RouteDocument As Object = Nothing)
            If IsNumeric(SaveChanges) AndAlso CInt(SaveChanges) = WdSaveOptions.wdSaveChanges Then Save()
            App.Documents.Remove(Me)
        End Sub
        Public Sub Activate()
            App.m_Active = Me
        End Sub
        ''' <summary>
        ''' The Password is ignored and protection is always removed. Word raises an error when a
        ''' protected document is given a wrong password.
        ''' </summary>
        Public Sub Unprotect(Optional Password As Object = Nothing)
            ProtectionType = WdProtectionType.wdNoProtection
        End Sub
        ''' <summary>
        ''' RemoveDocInfoType is ignored and every stored property value is cleared. Word removes
        ''' only the kind of information asked for.
        ''' </summary>
        Public Sub RemoveDocumentInformation(RemoveDocInfoType As WdRemoveDocInfoType)
            PropertyValues.Clear()
        End Sub
        ''' <summary>Records the export (path and format) in ExportedFiles; no PDF is drawn.</summary>
        Public Sub ExportAsFixedFormat(OutputFileName As String, ExportFormat As WdExportFormat, Optional a3 As Object = Nothing, Optional a4 As Object = Nothing, Optional a5 As Object = Nothing,
                                       Optional a6 As Object = Nothing, Optional a7 As Object = Nothing, Optional a8 As Object = Nothing, Optional a9 As Object = Nothing, Optional a10 As Object = Nothing,
                                       Optional a11 As Object = Nothing, Optional a12 As Object = Nothing, Optional a13 As Object = Nothing, Optional a14 As Object = Nothing, Optional a15 As Object = Nothing)
            ExportedFiles.Add(OutputFileName)
        End Sub
        Public ReadOnly ExportedFiles As New List(Of String)
    End Class

    Public Class Range
        Friend Story As Story
        Public Property Start As Integer
        Public Property [End] As Integer
        Friend Sub New(story As Story, start As Integer, [end] As Integer)
            Me.Story = story
            Me.Start = start
            Me.End = [end]
        End Sub
        Public Property Text As String
            Get
                Dim t = Story.Text()
                Dim s = Math.Min(Start, t.Length)
                Return t.Substring(s, Math.Min([End], t.Length) - s)
            End Get
            Set(value As String)
                Dim t = Story.Text()
                Story.SetText(t.Substring(0, Start) & value & t.Substring(Math.Min([End], t.Length)))
                [End] = Start + value.Length
            End Set
        End Property
        Private ReadOnly Property First As Paragraph
            Get
                Return Story.ParasIn(Start, [End])(0)
            End Get
        End Property
        ''' <summary>
        ''' Font, ParagraphFormat and ListFormat belong to the first paragraph the range touches.
        ''' Changing them changes that whole paragraph and no other, whereas Word's Range.Font
        ''' applies to exactly the range's characters.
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
        Public ReadOnly Property ListFormat As ListFormat
            Get
                Return First.ListFormat
            End Get
        End Property
        Public Property Style As Object
            Get
                Return First.Style
            End Get
            Set(value As Object)
                ' A name that is not a defined style still makes a new Style with that name, and
                ' only the first paragraph of the range gets it. Word raises an error for an
                ' unknown style name and styles every paragraph in the range.
                First.Style = If(TryCast(value, Style), New Style With {.NameLocal = CStr(value)})
            End Set
        End Property
        Public Property Bold As Integer
            Get
                Return Font.Bold
            End Get
            Set(value As Integer)
                Font.Bold = value
            End Set
        End Property
        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return New Paragraphs(Story.ParasIn(Start, [End]))
            End Get
        End Property
        Public ReadOnly Property Sentences As Sentences
            Get
                Dim r As New Sentences, t = Text, s = 0
                For i = 0 To t.Length - 1
                    If "。．.!?！？".Contains(t(i)) OrElse t(i) = vbCr OrElse i = t.Length - 1 Then
                        r.Add(New Range(Story, Start + s, Start + i + 1))
                        s = i + 1
                    End If
                Next
                Return r
            End Get
        End Property
        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Story.Doc.AllFields.Where(Function(f) f.Result.Story Is Story AndAlso f.Result.Start >= Start AndAlso f.Result.Start < [End]), Story.Doc)
            End Get
        End Property
        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return Story.Doc.PageSetup
            End Get
        End Property
        Public Sub [Select]()
            Story.Doc.ActiveWindow.Selection.SetRange(Story, Start, [End])
        End Sub
        Public Sub InsertAfter(Text As String)
            Dim r = New Range(Story, [End], [End])
            r.Text = Text
            [End] = r.End
        End Sub
        Public Sub InsertParagraphAfter()
            InsertAfter(vbCr)
        End Sub
    End Class

    Public Class Selection
        Inherits Range
        Friend Sub New(doc As Document)
            MyBase.New(doc.Main, 0, 0)
        End Sub
        Friend Sub SetRange(story As Story, s As Integer, e As Integer)
            Me.Story = story
            Start = s
            [End] = e
        End Sub
        ''' <summary>
        ''' Type is ignored and a paragraph mark is added after the selection. Word inserts a page
        ''' break by default, or the break of the given type.
        ''' </summary>
        Public Sub InsertBreak(Optional Type As Object = Nothing)
            InsertAfter(vbCr)
        End Sub
        Public Sub WholeStory()
            Start = 0
            [End] = Story.Text().Length
        End Sub
        ''' <summary>
        ''' The text is kept in a string on this Application, not on the Windows clipboard, and
        ''' without its formatting. Word copies to the system clipboard with formatting.
        ''' </summary>
        Public Sub Copy()
            Story.Doc.App.Clipboard = Text
        End Sub
        Public Sub Paste()
            Text = Story.Doc.App.Clipboard
            Start = [End]
        End Sub
        Public Sub BoldRun()
            Font.Bold = If(Font.Bold = 0, 1, 0)
        End Sub
        Public ReadOnly Property Information(Type As WdInformation) As Object
            Get
                Dim c = Story.Cell
                Select Case Type
                    Case WdInformation.wdWithInTable : Return c IsNot Nothing
                    Case WdInformation.wdStartOfRangeColumnNumber, WdInformation.wdEndOfRangeColumnNumber : Return If(c Is Nothing, -1, c.ColumnIndex)
                    Case WdInformation.wdStartOfRangeRowNumber, WdInformation.wdEndOfRangeRowNumber : Return If(c Is Nothing, -1, c.RowIndex)
                End Select
                ' Any other information type throws here. Word answers every WdInformation value.
                Throw New NotSupportedException("Information(" & Type.ToString() & ")")
            End Get
        End Property
    End Class

    Public Class Paragraph
        Friend ReadOnly Story As Story
        Friend Text As String = ""
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Format As New ParagraphFormat
        Public ReadOnly Property ListFormat As New ListFormat
        Friend Style As Style = New Style With {.NameLocal = "標準"}
        Friend Sub New(story As Story, Optional model As Paragraph = Nothing)
            Me.Story = story
            If model IsNot Nothing Then
                Font.CopyFrom(model.Font)
                Format.CopyFrom(model.Format)
                Style = model.Style
            End If
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Dim s = Story.StartOf(Me)
                Return New Range(Story, s, s + Text.Length + 1)
            End Get
        End Property
        Public Property Alignment As WdParagraphAlignment
            Get
                Return Format.Alignment
            End Get
            Set(value As WdParagraphAlignment)
                Format.Alignment = value
            End Set
        End Property
        Public Property FarEastLineBreakControl As Integer
            Get
                Return Format.FarEastLineBreakControl
            End Get
            Set(value As Integer)
                Format.FarEastLineBreakControl = value
            End Set
        End Property
    End Class
    Public Class Paragraphs
        Inherits Items(Of Paragraph)
        Friend Sub New(items As IEnumerable(Of Paragraph))
            MyBase.New(items)
        End Sub
    End Class
    Public Class Sentences
        Inherits Items(Of Range)
    End Class
    Public Class Characters
        Public ReadOnly Property Count As Integer
        Friend Sub New(n As Integer)
            Count = n
        End Sub
    End Class

    Public Class Font
        Public Property Name As String = "ＭＳ 明朝"
        Public Property Size As Single = 10.5F
        Public Property Bold As Integer
        Public Property Italic As Integer
        Public Property Underline As WdUnderline
        Public Property Color As WdColor = WdColor.wdColorAutomatic
        Public Property ColorIndex As WdColorIndex = WdColorIndex.wdAuto
        Public Property Shadow As Integer
        Public Property Animation As Integer
        Public Property Superscript As Integer
        Public Property Subscript As Integer
        Friend Sub CopyFrom(f As Font)
            Name = f.Name : Size = f.Size : Bold = f.Bold : Italic = f.Italic : Underline = f.Underline : Color = f.Color : ColorIndex = f.ColorIndex : Shadow = f.Shadow
        End Sub
    End Class
    Public Class ParagraphFormat
        Public Property Alignment As WdParagraphAlignment = WdParagraphAlignment.wdAlignParagraphJustify
        Public ReadOnly Property Borders As New Borders
        Public Property LineSpacingRule As WdLineSpacing = WdLineSpacing.wdLineSpaceSingle
        Public Property LineSpacing As Single = 12
        Public Property SpaceAfter As Single
        Public Property SpaceBefore As Single
        Public Property SpaceAfterAuto As Integer
        Public Property SpaceBeforeAuto As Integer
        Public Property FirstLineIndent As Single
        Public Property LeftIndent As Single
        Public Property RightIndent As Single
        Public Property FarEastLineBreakControl As Integer = -1
        Public ReadOnly Property TabStops As New Items(Of TabStop)
        Friend Sub CopyFrom(f As ParagraphFormat)
            Alignment = f.Alignment : LineSpacingRule = f.LineSpacingRule : LineSpacing = f.LineSpacing : SpaceAfter = f.SpaceAfter : SpaceBefore = f.SpaceBefore
            FirstLineIndent = f.FirstLineIndent : LeftIndent = f.LeftIndent : RightIndent = f.RightIndent
        End Sub
    End Class
    Public Class ListFormat
        Public Property ListString As String = ""
        Public Property ListLevelNumber As Integer = 1
        Public Property ListType As WdListType = WdListType.wdListNoNumbering
    End Class
    Public Class Style
        Public Property NameLocal As String
        Public Property Name As String
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property ParagraphFormat As New ParagraphFormat
        Public ReadOnly Property ListTemplate As New ListTemplate
    End Class
    Public Class ListTemplate
        Public ReadOnly Property ListLevels As New Items(Of ListLevel)
    End Class
    Public Class ListLevel
        Public Property NumberFormat As String = ""
        Public Property NumberStyle As Integer
    End Class
    Public Class TabStop
        Public Property Position As Single
        Public Property Leader As Integer
        Public Property Alignment As Integer
    End Class
    Public Class Bookmark
        Public Property Name As String
        Public Property Range As Range
    End Class
    Public Class Hyperlink
        Public Property Address As String = ""
        Public Property ScreenTip As String = ""
        Public Property TextToDisplay As String = ""
    End Class

    Public Class Border
        Public Property LineStyle As WdLineStyle = WdLineStyle.wdLineStyleNone
        Public Property LineWidth As WdLineWidth = WdLineWidth.wdLineWidth050pt
        Public Property Color As WdColor = WdColor.wdColorAutomatic
    End Class
    Public Class Borders
        Private ReadOnly m As New Dictionary(Of Integer, Border)
        Default Public ReadOnly Property Item(Index As WdBorderType) As Border
            Get
                If Not m.ContainsKey(Index) Then m(Index) = New Border
                Return m(Index)
            End Get
        End Property
        Public Property OutsideLineWidth As WdLineWidth = WdLineWidth.wdLineWidth050pt
        Public Property Shadow As Boolean
    End Class
    Public Class Shading
        Public Property BackgroundPatternColor As WdColor = WdColor.wdColorAutomatic
    End Class

    Public Class Table
        Public ReadOnly Property Rows As New Rows
        Public ReadOnly Property Columns As New Columns
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property Shading As New Shading
        Public Property Style As Object
        Private ReadOnly Doc As Document
        Friend Sub New(doc As Document, numRows As Integer, numColumns As Integer)
            Me.Doc = doc
            For c = 1 To numColumns
                Columns.Add(New Column)
            Next
            For r = 1 To numRows
                Dim row = Rows.Add(New Row)
                For c = 1 To numColumns
                    Dim cl = New Cell(doc, r, c)
                    row.Cells.Add(cl)
                    Columns(c).Cells.Add(cl)
                Next
            Next
        End Sub
        Public Function Cell(Row As Integer, Column As Integer) As Cell
            Return Rows(Row).Cells(Column)
        End Function
        Public ReadOnly Property Range As Range
            Get
                ' The range lies in a new story built from the cell texts and spans 0 to 0, so its
                ' text is empty and changing it reaches no cell. Word's Table.Range covers the
                ' whole table in the document.
                Return New Range(New Story(Doc, String.Join(vbCr, Rows.List.SelectMany(Function(r) r.Cells.List).Select(Function(c) c.Text))), 0, 0)
            End Get
        End Property
    End Class
    Public Class Tables
        Inherits Items(Of Table)
        Public Overloads Function Add(Range As Range, NumRows As Integer, NumColumns As Integer, Optional DefaultTableBehavior As Object = Nothing, Optional AutoFitBehavior As Object = Nothing) As Table
            ' Range is used only to find the document, and no table text is inserted into the
            ' story. Word puts the table at the range.
            Return MyBase.Add(New Table(Range.Story.Doc, NumRows, NumColumns))
        End Function
    End Class
    Public Class Row
        Public ReadOnly Property Cells As New Cells
        Public Property Height As Single
    End Class
    Public Class Rows
        Inherits Items(Of Row)
        Public Property Alignment As WdRowAlignment
    End Class
    Public Class Column
        Public ReadOnly Property Cells As New Cells
        Public Property Width As Single
    End Class
    Public Class Columns
        Inherits Items(Of Column)
    End Class
    Public Class Cell
        Friend ReadOnly Story As Story
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property ColumnIndex As Integer
        Public ReadOnly Property Borders As New Borders
        Public ReadOnly Property Shading As New Shading
        Public Property VerticalAlignment As WdCellVerticalAlignment
        Friend Sub New(doc As Document, r As Integer, c As Integer)
            Story = New Story(doc) With {.Cell = Me}
            RowIndex = r
            ColumnIndex = c
        End Sub
        Friend ReadOnly Property Text As String
            Get
                Return Story.Text().TrimEnd(CChar(vbCr))
            End Get
        End Property
        Public ReadOnly Property Range As Range
            Get
                Return Story.All()
            End Get
        End Property
    End Class
    Public Class Cells
        Inherits Items(Of Cell)
    End Class

    Public Class Section
        Public ReadOnly Property PageSetup As New PageSetup
        Public ReadOnly Property Headers As HeadersFooters
        Public ReadOnly Property Footers As HeadersFooters
        Friend Sub New(doc As Document)
            Headers = New HeadersFooters(doc)
            Footers = New HeadersFooters(doc)
        End Sub
    End Class
    Public Class Sections
        Inherits Items(Of Section)
    End Class
    Public Class HeadersFooters
        Inherits Items(Of HeaderFooter)
        Friend Sub New(doc As Document)
            For i = 1 To 3
                Add(New HeaderFooter(doc))
            Next
        End Sub
    End Class
    Public Class HeaderFooter
        Friend ReadOnly Story As Story
        Public ReadOnly Property PageNumbers As New PageNumbers
        Public ReadOnly Property Shapes As New Shapes
        Friend Sub New(doc As Document)
            Story = New Story(doc)
        End Sub
        Public ReadOnly Property Range As Range
            Get
                Return Story.All()
            End Get
        End Property
    End Class
    Public Class PageNumbers
        Inherits Items(Of PageNumber)
        Public Property NumberStyle As WdPageNumberStyle
        Public Property RestartNumberingAtSection As Boolean
        Public Property ShowFirstPageNumber As Boolean = True
        Public Property StartingNumber As Integer
        Public Overloads Function Add(Optional PageNumberAlignment As Object = Nothing, Optional FirstPage As Object = Nothing) As PageNumber
            Return MyBase.Add(New PageNumber With {.Alignment = CType(If(PageNumberAlignment, WdPageNumberAlignment.wdAlignPageNumberRight), WdPageNumberAlignment)})
        End Function
    End Class
    Public Class PageNumber
        Public Property Alignment As WdPageNumberAlignment
    End Class
    Public Class PageSetup
        Public Property PageWidth As Single = 595.3F
        Public Property PageHeight As Single = 841.9F
        Public Property TopMargin As Single = 99.25F
        Public Property BottomMargin As Single = 85.05F
        Public Property LeftMargin As Single = 85.05F
        Public Property RightMargin As Single = 85.05F
        Public Property CharsLine As Single = 40
        Public Property LinesPage As Single = 36
        Public Property DifferentFirstPageHeaderFooter As Integer
        Public Property Orientation As WdOrientation
    End Class

    Public Class Field
        Public ReadOnly Property Code As Range
        Public ReadOnly Property Result As Range
        Public Property Type As WdFieldType
        Friend Sub New(code As Range, result As Range)
            Me.Code = code
            Me.Result = result
        End Sub
    End Class
    Public Class Fields
        Inherits Items(Of Field)
        Private ReadOnly Doc As Document
        Friend Sub New(items As IEnumerable(Of Field), doc As Document)
            MyBase.New(items)
            Me.Doc = doc
        End Sub
        ''' <summary>A field at Range whose code is Text; its result is Range.</summary>
        Public Overloads Function Add(Range As Range, Optional Type As Object = Nothing, Optional Text As Object = Nothing, Optional PreserveFormatting As Object = Nothing) As Field
            ' The code text goes into a detached story and Range is kept as the result unchanged.
            ' The document's text is not altered and the field is never computed, whereas Word
            ' inserts the field at the range and fills in its result.
            Dim f = New Field(New Story(Doc, CStr(If(Text, ""))).All(), Range) With {.Type = CType(If(Type, WdFieldType.wdFieldEmpty), WdFieldType)}
            Doc.AllFields.Add(f)
            Return MyBase.Add(f)
        End Function
    End Class
    Public Class Comment
        Public ReadOnly Property Range As Range
        Public ReadOnly Property Scope As Range
        Public ReadOnly Property Replies As New Comments
        Friend Sub New(doc As Document, scope As Range, text As String)
            Range = New Story(doc, text).All()
            Me.Scope = scope
        End Sub
    End Class
    Public Class Comments
        Inherits Items(Of Comment)
        Public Overloads Function Add(Range As Range, Optional Text As Object = Nothing) As Comment
            Return MyBase.Add(New Comment(Range.Story.Doc, Range, CStr(If(Text, ""))))
        End Function
    End Class
    Public Class Endnote
        Public ReadOnly Property Range As Range
        Public ReadOnly Property Reference As Range
    End Class
    Public Class Endnotes
        Inherits Items(Of Endnote)
    End Class
    Public Class List
        Public ReadOnly Property ListParagraphs As New ListParagraphs
    End Class
    Public Class ListParagraphs
        Inherits Items(Of Paragraph)
    End Class
    Public Class Lists
        Inherits Items(Of List)
    End Class

    Public Class OMath
        Public Property Range As Range
        Public ReadOnly Property Functions As New OMathFunctions
        Public Property Justification As WdOMathJc = WdOMathJc.wdOMathJcCenterGroup
        Public Property ParentOMath As OMath
    End Class
    Public Class OMaths
        Inherits Items(Of OMath)
    End Class
    Public Class OMathFunction
        Public Property Type As WdOMathFunctionType
    End Class
    Public Class OMathFunctions
        Inherits Items(Of OMathFunction)
    End Class

    Public Class InlineShape
        Public Property Range As Range
        Public Property AlternativeText As String = ""
        Public Property Width As Single
        Public Property Height As Single
        Public ReadOnly Property TextEffect As New TextEffectFormat
        Public ReadOnly Property GroupItems As New GroupShapes
        Public ReadOnly Property OLEFormat As New OLEFormat
        Public ReadOnly Property PictureFormat As New PictureFormat
    End Class
    Public Class InlineShapes
        Inherits Items(Of InlineShape)
    End Class
    Public Class Shape
        Public Property Name As String
        Public ReadOnly Property Fill As New FillFormat
        Public Property Top As Single
        Public Property Left As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property AutoShapeType As MsoAutoShapeType
        Public Property Anchor As Range
        Public ReadOnly Property WrapFormat As New WrapFormat
        Public ReadOnly Property TextFrame As New TextFrame
        Public ReadOnly Property TextEffect As New TextEffectFormat
        Public ReadOnly Property Diagram As New Diagram
    End Class
    Public Class WrapFormat
        Public Property Type As Integer
    End Class
    Public Class TextFrame
        Public Property TextRange As Range
        Public Property Orientation As MsoTextOrientation
        Public Property VerticalAnchor As MsoVerticalAnchor
    End Class
    Public Class Diagram
        Public Property Type As MsoDiagramType
        Public ReadOnly Property Nodes As New Items(Of DiagramNode)
    End Class
    Public Class DiagramNode
        Public Property Layout As MsoOrgChartLayoutType
        Public Property TextShape As New Shape
    End Class
    Public Class Shapes
        Inherits Items(Of Shape)
    End Class
    Public Class GroupShapes
        Inherits Items(Of Shape)
    End Class
    Public Class FillFormat
        Public ReadOnly Property ForeColor As New ColorFormat
        Public ReadOnly Property BackColor As New ColorFormat
        Public Property GradientStyle As MsoGradientStyle
        Public Property GradientColorType As MsoGradientColorType
        Public Property GradientDegree As Single
        Public Property GradientAngle As Single
        Public Property GradientVariant As Integer
    End Class
    Public Class ColorFormat
        Public Property RGB As Integer
        Public Property ObjectThemeColor As WdThemeColorIndex = WdThemeColorIndex.wdNotThemeColor
        Public Property TintAndShade As Single
    End Class
    Public Class OLEFormat
        Public Property ClassType As String = ""
    End Class
    Public Class PictureFormat
        Public Property ColorType As MsoPictureColorType = MsoPictureColorType.msoPictureAutomatic
    End Class
    Public Class TextEffectFormat
        Public Property FontBold As MsoTriState
        Public Property FontSize As Single = 36
        Public Property PresetTextEffect As MsoPresetTextEffect
        Public Property Text As String = ""
    End Class

    Public Class Window
        Public ReadOnly Property Selection As Selection
        Public ReadOnly Property View As New View
        Public ReadOnly Property ActivePane As Pane
        Public ReadOnly Property Panes As New Panes
        Public Property DocumentMap As Boolean
        Friend Sub New(doc As Document)
            Selection = New Selection(doc)
            ActivePane = Panes.Add(New Pane With {.View = View})
        End Sub
    End Class
    Public Class Pane
        Public Property View As View
    End Class
    Public Class Panes
        Inherits Items(Of Pane)
    End Class
    Public Class View
        Public Property Type As WdViewType = WdViewType.wdPrintView
        Public Property ReadingLayout As Boolean
        Public Property SeekView As WdSeekView
        Public Property ShowAll As Boolean
        Public ReadOnly Property Zoom As New Zoom
    End Class
    Public Class Zoom
        Public Property Percentage As Integer = 100
    End Class
    Public Class Dialog
        Public Property Type As WdWordDialog
    End Class
    Public Class Dialogs
        Private ReadOnly m As New Dictionary(Of Integer, Dialog)
        Default Public ReadOnly Property Item(Index As WdWordDialog) As Dialog
            Get
                If Not m.ContainsKey(Index) Then m(Index) = New Dialog With {.Type = Index}
                Return m(Index)
            End Get
        End Property
    End Class

    Public Class Template
        Public Property Name As String
        Public ReadOnly Property BuildingBlockTypes As New BuildingBlockTypes
    End Class
    Public Class Templates
        Inherits Items(Of Template)
    End Class
    Public Class BuildingBlockTypes
        Private ReadOnly m As New Dictionary(Of Integer, BuildingBlockType)
        Public Function Item(Index As WdBuildingBlockTypes) As BuildingBlockType
            If Not m.ContainsKey(Index) Then m(Index) = New BuildingBlockType
            Return m(Index)
        End Function
    End Class
    Public Class BuildingBlockType
        Public ReadOnly Property Categories As New Categories
    End Class
    Public Class Categories
        Inherits Items(Of Category)
    End Class
    Public Class Category
        Public Property Name As String
        Public ReadOnly Property BuildingBlocks As New BuildingBlocks
    End Class
    Public Class BuildingBlocks
        Inherits Items(Of BuildingBlock)
    End Class
    Public Class BuildingBlock
        Public Property Name As String
    End Class

    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
        wdSaveChanges = -1
        wdPromptToSaveChanges = -2
    End Enum
    Public Enum WdProtectionType
        wdNoProtection = -1
        wdAllowOnlyRevisions = 0
        wdAllowOnlyComments = 1
        wdAllowOnlyFormFields = 2
        wdAllowOnlyReading = 3
    End Enum
    Public Enum WdRemoveDocInfoType
        wdRDIDocumentProperties = 8
        wdRDIAll = 99
    End Enum
    Public Enum WdExportFormat
        wdExportFormatPDF = 17
        wdExportFormatXPS = 18
    End Enum
    Public Enum WdBreakType
        wdSectionBreakNextPage = 2
        wdLineBreak = 6
        wdPageBreak = 7
        wdColumnBreak = 8
    End Enum
    Public Enum WdInformation
        wdWithInTable = 12
        wdStartOfRangeRowNumber = 13
        wdEndOfRangeRowNumber = 14
        wdStartOfRangeColumnNumber = 16
        wdEndOfRangeColumnNumber = 17
    End Enum
    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphCenter = 1
        wdAlignParagraphRight = 2
        wdAlignParagraphJustify = 3
        wdAlignParagraphDistribute = 4
    End Enum
    Public Enum WdLineSpacing
        wdLineSpaceSingle = 0
        wdLineSpace1pt5 = 1
        wdLineSpaceDouble = 2
        wdLineSpaceAtLeast = 3
        wdLineSpaceExactly = 4
        wdLineSpaceMultiple = 5
    End Enum
    Public Enum WdUnderline
        wdUnderlineNone = 0
        wdUnderlineSingle = 1
        wdUnderlineWords = 2
        wdUnderlineDouble = 3
        wdUnderlineDotted = 4
        wdUnderlineThick = 6
        wdUnderlineDash = 7
        wdUnderlineWavy = 11
    End Enum
    Public Enum WdColor
        wdColorAutomatic = -16777216
        wdColorBlack = 0
        wdColorRed = 255
        wdColorBlue = 16711680
        wdColorWhite = 16777215
    End Enum
    Public Enum WdColorIndex
        wdAuto = 0
        wdBlack = 1
        wdBlue = 2
        wdRed = 6
        wdYellow = 7
        wdWhite = 8
    End Enum
    Public Enum WdThemeColorIndex
        wdNotThemeColor = -1
        wdThemeColorMainDark1 = 0
        wdThemeColorMainLight1 = 1
        wdThemeColorMainDark2 = 2
        wdThemeColorMainLight2 = 3
        wdThemeColorAccent1 = 4
        wdThemeColorAccent2 = 5
        wdThemeColorAccent3 = 6
        wdThemeColorAccent4 = 7
        wdThemeColorAccent5 = 8
        wdThemeColorAccent6 = 9
    End Enum
    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
        wdHeaderFooterFirstPage = 2
        wdHeaderFooterEvenPages = 3
    End Enum
    Public Enum WdPageNumberAlignment
        wdAlignPageNumberLeft = 0
        wdAlignPageNumberCenter = 1
        wdAlignPageNumberRight = 2
        wdAlignPageNumberInside = 3
        wdAlignPageNumberOutside = 4
    End Enum
    Public Enum WdPageNumberStyle
        wdPageNumberStyleArabic = 0
    End Enum
    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum
    Public Enum WdBorderType
        wdBorderTop = -1
        wdBorderLeft = -2
        wdBorderBottom = -3
        wdBorderRight = -4
        wdBorderHorizontal = -5
        wdBorderVertical = -6
        wdBorderDiagonalDown = -7
        wdBorderDiagonalUp = -8
    End Enum
    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
        wdLineStyleDot = 2
        wdLineStyleDashSmallGap = 3
        wdLineStyleDashLargeGap = 4
        wdLineStyleDashDot = 5
        wdLineStyleDashDotDot = 6
        wdLineStyleDouble = 7
    End Enum
    Public Enum WdLineWidth
        wdLineWidth025pt = 2
        wdLineWidth050pt = 4
        wdLineWidth075pt = 6
        wdLineWidth100pt = 8
        wdLineWidth150pt = 12
        wdLineWidth225pt = 18
        wdLineWidth300pt = 24
        wdLineWidth450pt = 36
        wdLineWidth600pt = 48
    End Enum
    Public Enum WdRowAlignment
        wdAlignRowLeft = 0
        wdAlignRowCenter = 1
        wdAlignRowRight = 2
    End Enum
    Public Enum WdCellVerticalAlignment
        wdCellAlignVerticalTop = 0
        wdCellAlignVerticalCenter = 1
        wdCellAlignVerticalBottom = 3
    End Enum
    Public Enum WdListType
        wdListNoNumbering = 0
        wdListListNumOnly = 1
        wdListBullet = 2
        wdListSimpleNumbering = 3
        wdListOutlineNumbering = 4
        wdListMixedNumbering = 5
        wdListPictureBullet = 6
    End Enum
    Public Enum WdViewType
        wdNormalView = 1
        wdOutlineView = 2
        wdPrintView = 3
        wdPrintPreview = 4
        wdMasterView = 5
        wdWebView = 6
        wdReadingView = 7
    End Enum
    Public Enum WdSeekView
        wdSeekMainDocument = 0
        wdSeekPrimaryHeader = 1
        wdSeekPrimaryFooter = 4
    End Enum
    Public Enum WdSpecialPane
        wdPaneNone = 0
        wdPaneComments = 15
        wdPaneRevisions = 18
    End Enum
    Public Enum WdWordDialog
        wdDialogToolsCreateEnvelope = 173
    End Enum
    Public Enum WdFieldType
        wdFieldEmpty = -1
        wdFieldPage = 33
    End Enum
    Public Enum WdOMathJc
        wdOMathJcCenterGroup = 1
        wdOMathJcCenter = 2
        wdOMathJcLeft = 3
        wdOMathJcRight = 4
        wdOMathJcInline = 7
    End Enum
    Public Enum WdOMathFunctionType
        wdOMathFunctionAcc = 1
        wdOMathFunctionFrac = 7
    End Enum
    Public Enum WdBuildingBlockTypes
        wdTypeQuickParts = 1
        wdTypeCoverPage = 2
    End Enum
End Namespace
