' Provides read-only checks against the running Word application, with one check in each Office基準
' subclass. Each constructor passes the shared Office構造 to the base class. It then sets an ID
' string and a 判定 argument pattern written as VB parameter declarations, and leaves the setup and
' remove patterns empty. At check time 判定 passes the raw argument text and that pattern to
' GetArgments, reads one property of the application or active document, and compares it with the
' parsed values; any exception becomes False. 判定検査 reads the same property and passes it, or the
' exception message, to Get判定検査 along with the original argument text.
Namespace Word基準
    ''' <summary>
    ''' Compares the active document's Saved flag with one Boolean argument; a document with edits
    ''' not yet saved reports False.
    ''' </summary>
    Public Class 文書_保存済み
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            ' The ID string repeats the class name, as it does in every class in this namespace.
            MyBase.m_Office基準ID = "文書_保存済み"
            MyBase.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        ''' <summary>
        ''' Any failure returns False instead of propagating, including no open document
        ''' (ActiveDocument then throws) and argument text that GetArgments rejects.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' ArgArray(0) is an Object, so this equality is resolved at run time against the
                ' Boolean Saved flag.
                Return App.ActiveDocument.Saved = ArgArray(0)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' GetArgments still runs before the property is read, so malformed argument text lands in
        ''' the Catch and its message is reported in place of the value.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Saved)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Each class declares its own copy of this accessor, exposing the shared Office構造's App
        ''' typed as the Word Application.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Matches the active document's Name, which for a saved file is its file name with extension,
    ''' against a VB Like pattern.
    ''' </summary>
    Public Class 文書名_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "文書名_Like"
            MyBase.m_ArgmentsPattern判定 = "ByVal 文書名 As String"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like supports the *, ?, # and [list] wildcards, so a Name of "Report.docx"
                ' matches "Report*" but not "Report". Case sensitivity follows the Option Compare
                ' setting in effect for this file.
                Return App.ActiveDocument.Name Like ArgArray(0)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Name)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Counts every open document in the application, not just the active one.
    ''' </summary>
    Public Class 文書数
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "文書数"
            MyBase.m_ArgmentsPattern判定 = "ByVal v文書数 As Integer"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' With no document open, Count is 0 and nothing throws, so an argument of 0
                ' passes; an argument of 2 passes only when exactly two documents are open.
                Return App.Documents.Count = ArgArray(0)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Documents.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Counts the active document's paragraphs; an empty document still holds one paragraph, its
    ''' final paragraph mark, so its count is 1.
    ''' </summary>
    Public Class 段落_数
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落_数"
            MyBase.m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return App.ActiveDocument.Paragraphs.Count = ArgArray(0)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Takes a 1-based paragraph index followed by a Like pattern for that paragraph's text.
    ''' </summary>
    Public Class 段落_文字列_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落_文字列_Like"
            MyBase.m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 文字列 As String"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Paragraphs is 1-based, so an index of 1 picks the first paragraph, and 0 or a
                ' number past the count throws and yields False. Range.Text ends with the
                ' paragraph mark, so the text "Hello" matches "Hello*" but not "Hello".
                Return App.ActiveDocument.Paragraphs(ArgArray(0)).Range.Text Like ArgArray(1)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The reported text keeps that trailing paragraph mark.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgArray(0)).Range.Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ' 段落と書式関連

    Public Class 段落_禁則処理
        Inherits Office基準
        ''' <summary>
        ''' Checks one paragraph's FarEastLineBreakControl setting. Its arguments are the expected
        ''' value first and the paragraph index second, the reverse of the order used by the
        ''' index-based checks around it.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落_禁則処理"
            MyBase.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, ByVal 段落番号 As Integer"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' ArgArray(1) selects the paragraph and ArgArray(0) is the expected value. Word
                ' returns this property as an integer flag, and the run-time comparison lines it
                ' up with the parsed argument.
                Return App.ActiveDocument.Paragraphs(ArgArray(1)).FarEastLineBreakControl = ArgArray(0)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgArray(1)).FarEastLineBreakControl)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Reads the first-line indent in points. A hanging indent is negative, so -18 means the first
    ''' line starts 18 points left of the following lines.
    ''' </summary>
    Public Class 段落書式_1行目インデント
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落書式_1行目インデント"
            MyBase.m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal vインデント As Single"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The Single comparison has no tolerance, so the parsed value must equal the
                ' stored indent exactly, for example 28.35 against 28.35.
                Return App.ActiveDocument.Paragraphs(ArgArray(0)).Range.ParagraphFormat.FirstLineIndent = ArgArray(1)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgArray(0)).Range.ParagraphFormat.FirstLineIndent)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Reads the left indent in points, taking the index-then-value argument order used by the
    ''' first-line check.
    ''' </summary>
    Public Class 段落書式_インデント
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落書式_インデント"
            MyBase.m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal vインデント As Single"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads through the paragraph's Range.ParagraphFormat, the same path the other two
                ' indent checks use.
                Return App.ActiveDocument.Paragraphs(ArgArray(0)).Range.ParagraphFormat.LeftIndent = ArgArray(1)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgArray(0)).Range.ParagraphFormat.LeftIndent)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
    ''' <summary>
    ''' Reads the right indent in points, measured in from the right margin.
    ''' </summary>
    Public Class 段落書式_右インデント
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落書式_右インデント"
            MyBase.m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal vインデント As Single"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' An index beyond the document's paragraph count makes the Paragraphs call throw,
                ' so the check returns False.
                Return App.ActiveDocument.Paragraphs(ArgArray(0)).Range.ParagraphFormat.RightIndent = ArgArray(1)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgArray(0)).Range.ParagraphFormat.RightIndent)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Takes no paragraph index: it reads Alignment over the whole document Content, so the single
    ''' parsed argument is a WdParagraphAlignment value.
    ''' </summary>
    Public Class 段落書式_文字列配置2
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            MyBase.m_Office基準ID = "段落書式_文字列配置2"
            MyBase.m_ArgmentsPattern判定 = "ByVal v配置 As Word.WdParagraphAlignment"
            MyBase.m_ArgmentsPatternSetup = ""
            MyBase.m_ArgmentsPatternRemove = ""
            ' m_備考 is set only in this class, here to an empty string.
            MyBase.m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' When all paragraphs are centred, wdAlignParagraphCenter (1) passes. When
                ' paragraphs have different alignments, Word reports wdUndefined for the whole
                ' range, so no single alignment value matches.
                Return App.ActiveDocument.Content.ParagraphFormat.Alignment = ArgArray(0)
            Catch ex As System.Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgArray As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The value reported is the raw alignment, which is wdUndefined when paragraphs
                ' differ.
                Return Get判定検査(Argments, App.ActiveDocument.Content.ParagraphFormat.Alignment)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Same per-class accessor to the shared Word Application.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
