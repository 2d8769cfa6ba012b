' Defines a set of Word checks. Each one is a subclass of Office基準 that reads a single property
' from a document open in the Word instance held by m_Office構造 and compares it with an expected
' value. Each constructor registers an ID and a parameter pattern. 判定 passes the raw argument
' string and that pattern to CommonCode.GetArgments, reads the resulting ArrayList by position,
' follows the Word object model to the property and returns whether it matches; any exception
' becomes False. 判定検査 reads the same property and hands it, or the exception message, to Get判定検査
' together with the original arguments. The App property casts the shared application object on
' every access, so a non-Word object fails inside these Try blocks.
Option Explicit On

Imports Microsoft.Office.Interop

Namespace Word基準
    ''' =================================================================================
    ''' [クラス名]   段落書式_罫線の太さ
    ''' [機能]       指定した段落の罫線の太さをチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落書式_罫線の太さ
        Inherits Office基準
        ''' <summary>
        ''' The pattern fixes the argument order: index 0 is the paragraph number, 1 is a
        ''' WdBorderType choosing which edge, and 2 is the expected WdLineWidth. Both methods read
        ''' these exact positions, so reordering the pattern means changing the indexes in each
        ''' method.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落書式_罫線の太さ"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 罫線位置 As Word.WdBorderType, ByVal 罫線の太さ As Word.WdLineWidth"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                ' GetArgments splits Argments according to m_ArgmentsPattern判定, and the result is
                ' used only by position.
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Paragraphs is 1-based in Word, so an argument of 1 selects the first paragraph.
                ' A number of 0, or one beyond the paragraph count, raises an exception that the
                ' Catch below turns into False instead of letting it propagate.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders(ArgmentsArray(1)).LineWidth = ArgmentsArray(2))
            Catch ex As Exception
                ' Every failure, from argument parsing through to the COM call, is treated as a
                ' failed check rather than an error.
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads the same property that 判定 compares, so the report shows the actual width
                ' behind the verdict.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders(ArgmentsArray(1)).LineWidth)
            Catch ex As Exception
                ' On failure the exception text goes in place of the actual value, so the report
                ' still explains why 判定 returned False.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Cast on each access rather than cached, so it always follows the current m_Office構造.App.
        ''' If that object is not a Word application, the cast throws inside the caller's Try.
        ''' </summary>
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落書式_罫線の影
    ''' [機能]       指定した段落の罫線の影をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落書式_罫線の影
        Inherits Office基準
        ''' <summary>
        ''' There is no border-position argument here. Shadow belongs to the paragraph's Borders
        ''' collection as a whole, so argument 1 is simply the expected Boolean.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落書式_罫線の影"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Compares Borders.Shadow with argument 1. For example, arguments naming paragraph
                ' 3 and True pass only when paragraph 3's borders are shadowed.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders.Shadow = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the Boolean Shadow value read from the whole Borders collection, not
                ' from any single edge.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders.Shadow)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落書式_罫線スタイル
    ''' [機能]       指定した段落の罫線スタイルをチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落書式_罫線スタイル
        Inherits Office基準
        ''' <summary>
        ''' Argument order is the paragraph number, then the WdBorderType edge, then the expected
        ''' WdLineStyle.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落書式_罫線スタイル"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 罫線位置 As Word.WdBorderType, ByVal 罫線スタイル As Word.WdLineStyle"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Borders(ArgmentsArray(1)) selects one edge only. Checking all four sides of a
                ' boxed paragraph therefore takes four calls, one per WdBorderType.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders(ArgmentsArray(1)).LineStyle = ArgmentsArray(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the LineStyle of the same edge that 判定 compares, so the two methods stay
                ' consistent.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders(ArgmentsArray(1)).LineStyle)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落書式_罫線色
    ''' [機能]       指定した段落の罫線の色をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落書式_罫線色
        Inherits Office基準
        ''' <summary>
        ''' The expected color is a WdColor value and is compared against the raw value of the
        ''' selected border's Color property.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落書式_罫線色"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 罫線位置 As Word.WdBorderType, ByVal 罫線色 As Word.WdColor"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Only exact equality with the WdColor value passes. A border whose color is close
                ' to the expected one, but not equal to it, fails.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders(ArgmentsArray(1)).Color = ArgmentsArray(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the Color value read from the chosen edge.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.Borders(ArgmentsArray(1)).Color)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落書式_行間
    ''' [機能]       指定した段落の行間をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落書式_行間
        Inherits Office基準
        ''' <summary>
        ''' Checks only the spacing rule (single, exactly, multiple and so on), not the amount. Pair
        ''' it with 段落書式_行間_固定値 when the size also matters.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落書式_行間"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal v行間 As Word.WdLineSpacing"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' LineSpacingRule returns a WdLineSpacing value, which is compared with argument
                ' 1.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.LineSpacingRule = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the rule as read, so a mismatch shows which WdLineSpacing value the
                ' paragraph actually has.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.LineSpacingRule)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落書式_行間_固定値
    ''' [機能]       指定した段落の行間をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落書式_行間_固定値
        Inherits Office基準
        ''' <summary>
        ''' Although it shares its description with 段落書式_行間, this check reads the numeric
        ''' LineSpacing rather than the rule. The expected value is declared as an Integer number of
        ''' points.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落書式_行間_固定値"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal ポイント As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' LineSpacing is a Single in points, so an expected 18 matches 18.0 but not 18.5.
                ' The rule itself is not checked here, so any rule that produces the same number
                ' passes.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.LineSpacing = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the Single value, so a fractional spacing appears in the report even
                ' though the expected value can only be whole.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ParagraphFormat.LineSpacing)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落番号_タイプ
    ''' [機能]       指定した段落のリストのタイプをチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落番号_タイプ
        Inherits Office基準
        ''' <summary>
        ''' The expected value is a WdListType, such as no numbering, bullets or a simple numbered
        ''' list.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落番号_タイプ"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal タイプ As Word.WdListType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads ListFormat from the paragraph's range. A paragraph that belongs to no list
                ' reports the no-numbering type instead of failing, so expecting that type
                ' confirms the paragraph carries no numbering.
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ListFormat.ListType = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the ListType found for the paragraph.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ListFormat.ListType)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落番号_番号数
    ''' [機能]       指定した段落のリストの番号の数をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落番号_番号数
        Inherits Office基準
        ''' <summary>
        ''' Unlike the other paragraph checks, argument 0 indexes Document.Lists rather than
        ''' Paragraphs. Argument 1 is the expected number of paragraphs in that list.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落番号_番号数"
            m_ArgmentsPattern判定 = "ByVal リスト番号 As Integer, ByVal 番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Lists is 1-based. ListParagraphs.Count counts each paragraph that belongs to the
                ' list, so a three-item numbered list gives 3. A list index past the end throws
                ' and yields False.
                Return (App.ActiveDocument.Lists(ArgmentsArray(0)).ListParagraphs.Count = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the paragraph count of the selected list.
                Return Get判定検査(Argments, App.ActiveDocument.Lists(ArgmentsArray(0)).ListParagraphs.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   段落番号_行頭文字_Like
    ''' [機能]       指定した段落の段落番号をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 段落番号_行頭文字_Like
        Inherits Office基準
        ''' <summary>
        ''' Argument 1 is a VB Like pattern, not a literal. It is matched against the text of the
        ''' paragraph's list number or bullet.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "段落番号_行頭文字_Like"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 見出し As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like treats ?, *, # and [...] as wildcards, so a ListString of "1." matches "#."
                ' and "(a)" matches "(?)". To require a literal wildcard character, write it
                ' inside brackets, for example "[*]".
                Return (App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ListFormat.ListString Like ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual ListString, so a pattern that failed to match can be compared
                ' with it by eye.
                Return Get判定検査(Argments, App.ActiveDocument.Paragraphs(ArgmentsArray(0)).Range.ListFormat.ListString)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   比較と反映_数
    ''' [機能]       指定した比較結果の数をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 比較と反映_数
        Inherits Office基準
        ''' <summary>
        ''' Works on any open document named by argument 0, not only the active one, and counts its
        ''' tracked revisions.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "比較と反映_数"
            m_ArgmentsPattern判定 = "ByVal 文書名 As String, ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' CStr forces Documents to look the document up by name. If the argument reached
                ' Documents as a number, it would be taken as a position instead. A name that
                ' matches no open document throws and yields False.
                Return (App.Documents(CStr(ArgmentsArray(0))).Revisions.Count = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the revision count of the named document.
                Return Get判定検査(Argments, App.Documents(CStr(ArgmentsArray(0))).Revisions.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   比較と反映_数2
    ''' [機能]       指定した比較結果の数をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 比較と反映_数2
        Inherits Office基準
        ''' <summary>
        ''' Same revision count as 比較と反映_数, but the document is chosen by its position in Documents
        ''' rather than by name.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "比較と反映_数2"
            m_ArgmentsPattern判定 = "ByVal 文書番号 As Integer, ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' CInt forces numeric indexing, so a numeric string such as "2" selects the second
                ' open document rather than one named "2". Documents is 1-based.
                Return (App.Documents(CInt(ArgmentsArray(0))).Revisions.Count = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the revision count of the document at that position.
                Return Get判定検査(Argments, App.Documents(CInt(ArgmentsArray(0))).Revisions.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   特殊文字
    ''' [機能]       指定した特殊文字をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 特殊文字
        Inherits Office基準
        ''' <summary>
        ''' Arguments are a start and end character position in the active document, followed by the
        ''' expected UTF-16 code of the character found there.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "特殊文字"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal 文字コード As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Both positions pass through CType to String and then Integer.Parse, so a
                ' non-numeric argument throws FormatException and yields False. Range positions
                ' count from 0, so Range(9, 10) covers the tenth character. AscW reads only the
                ' first character, so a wider range still compares just its first code, and an
                ' empty range makes AscW throw.
                Return (AscW(App.ActiveDocument.Range(Integer.Parse(CType(ArgmentsArray(0), String)), Integer.Parse(CType(ArgmentsArray(1), String))).Text) = ArgmentsArray(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the numeric code rather than the character itself, so invisible or
                ' special characters stay readable in the report.
                Return Get判定検査(Argments, AscW(App.ActiveDocument.Range(Integer.Parse(CType(ArgmentsArray(0), String)), Integer.Parse(CType(ArgmentsArray(1), String))).Text))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   組織図_レイアウト
    ''' [機能]       指定した組織図のレイアウトをチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 組織図_レイアウト
        Inherits Office基準
        ''' <summary>
        ''' Arguments select a floating shape by index, then a node of that shape's diagram by
        ''' index, then the expected MsoOrgChartLayoutType of that node.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "組織図_レイアウト"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal ノード番号 As Integer, ByVal レイアウト As Microsoft.Office.Core.MsoOrgChartLayoutType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Both Shapes and Nodes are indexed through CInt-converted positions starting at
                ' 1. An index out of range, or any failure while reading Diagram, throws and is
                ' reported as False.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Nodes(CInt(ArgmentsArray(1))).Layout = ArgmentsArray(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the Layout of the chosen node.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Nodes(CInt(ArgmentsArray(1))).Layout)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   組織図_数
    ''' [機能]       文書内の図形の数をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 組織図_数
        Inherits Office基準
        ''' <summary>
        ''' Takes a single argument, the expected count, which is read at index 0.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "組織図_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Counts the whole Shapes collection, so text boxes, pictures and other floating
                ' shapes add to the total alongside any diagram. Inline shapes live in
                ' InlineShapes and are not counted.
                Return (App.ActiveDocument.Shapes.Count = ArgmentsArray(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the total shape count found in the active document.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   組織図_種類
    ''' [機能]       指定した組織図の種類をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 組織図_種類
        Inherits Office基準
        ''' <summary>
        ''' The expected value is an MsoDiagramType for the diagram of the shape selected by
        ''' argument 0.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "組織図_種類"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 種類 As Microsoft.Office.Core.MsoDiagramType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The shape index is converted with CInt and is 1-based. Type is compared with
                ' argument 1.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Type = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the diagram type of the chosen shape.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Type)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   組織図_終了位置
    ''' [機能]       指定した組織図の設定をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 組織図_終了位置
        Inherits Office基準
        ''' <summary>
        ''' Checks where a shape is anchored in the text. Argument 1 is the expected end character
        ''' position of the anchor range.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "組織図_終了位置"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 終了位置 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Anchor is the range the shape is attached to, and End counts characters from the
                ' start of its story. Inserting text before the anchor therefore shifts the value
                ' this check expects.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Anchor.End = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the end position of the shape's anchor range.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Anchor.End)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
    ''' =================================================================================
    ''' [クラス名]   組織図_開始位置
    ''' [機能]       指定した組織図の設定をチェックする
    ''' [備考]       
    ''' =================================================================================
    Public Class 組織図_開始位置
        Inherits Office基準
        ''' <summary>
        ''' Companion to 組織図_終了位置 that reads Anchor.Start instead. Checking both fixes the anchor to
        ''' an exact span of text.
        ''' </summary>
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "組織図_開始位置"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 開始位置 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Start is 0-based, so a shape anchored at the very beginning of the document
                ' reports 0.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Anchor.Start = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the start position of the shape's anchor range.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Anchor.Start)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class
End Namespace
