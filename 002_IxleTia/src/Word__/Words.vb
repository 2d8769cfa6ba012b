' Word checks over the document active in a running Word application, one class per property, all
' deriving from Office基準. Each constructor registers an ID and a parameter-pattern string and
' leaves the Setup, Remove and note fields empty. 判定 parses the caller's argument string with that
' pattern, reads one property from App.ActiveDocument or App.ActiveWindow, and returns whether it
' equals the expected argument; any exception along the way is swallowed and becomes False. Where
' 判定検査 is overridden, it reads the same property and hands the actual value, or the exception
' message, to Get判定検査 together with the original argument string. This lets a caller see why a
' check failed.
Imports Microsoft.Office.Interop

Namespace Word基準

    ''' <summary>
    ''' Checks the function type of one function inside one equation of the active document; both
    ''' indexes are Word's 1-based collection indexes.
    ''' </summary>
    Public Class 数式_機能_タイプ : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "数式_機能_タイプ"
            ' The order of this pattern fixes the positions read below: Args(0) is the equation,
            ' Args(1) the function, Args(2) the expected WdOMathFunctionType.
            m_ArgmentsPattern判定 = "数式番号 As Integer, 機能番号 As Integer, タイプ As WdOMathFunctionType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' ArrayList entries are Object, so this enum comparison is late bound; an equation
                ' or function index beyond the collection's count throws, and the Catch turns that
                ' into False.
                Return App.ActiveDocument.OMaths(Args(0)).Functions(Args(1)).Type = Args(2)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' CInt makes the report show the enum's numeric value instead of its name.
                Return Get判定検査(Argments, CInt(App.ActiveDocument.OMaths(Args(0)).Functions(Args(1)).Type))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' The shared application object is cast on every access, so each check sees whatever
        ''' document is active when it runs, not one captured at construction.
        ''' </summary>
        Protected ReadOnly Property App As Word.Application
            Get
                Return CType(m_Office構造.App, Word.Application)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks whether one section uses a separate header and footer on its first page.
    ''' </summary>
    Public Class 印刷設定_先頭ページのみ別指定 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "印刷設定_先頭ページのみ別指定"
            m_ArgmentsPattern判定 = "セクション番号 As Integer, 判定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Args(0) selects the section and Args(1) is the expected flag; Word returns this
                ' property as a number, so the comparison with the Boolean argument is late bound.
                Return App.ActiveDocument.Sections(Args(0)).PageSetup.DifferentFirstPageHeaderFooter = Args(1)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The value is passed as Word returns it, without the CBool normalisation that the
                ' bold check applies.
                Return Get判定検査(Argments, App.ActiveDocument.Sections(Args(0)).PageSetup.DifferentFirstPageHeaderFooter)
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

    ''' <summary>
    ''' Checks the alignment of one paragraph inside one footer of one section.
    ''' </summary>
    Public Class フッター_配置2 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フッター_配置2"
            ' The optional last entry selects the footer and is read as Args(3), so reordering
            ' this pattern would shift every index used below; WdHeaderFooterIndex 1 is
            ' wdHeaderFooterPrimary, the ordinary footer.
            m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 段落番号 As Integer, ByVal 配置 As Word.WdParagraphAlignment, Optional ByVal インデックス As Word.WdHeaderFooterIndex = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Example: arguments 1, 2, wdAlignParagraphCenter read
                ' Sections(1).Footers(primary).Range.Paragraphs(2); a centered second paragraph
                ' gives True, while a footer with a single paragraph throws and gives False.
                Return App.ActiveDocument.Sections(Args(0)).Footers(Args(3)).Range.Paragraphs(Args(1)).Alignment = Args(2)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' CInt turns the alignment into its enum number, for example 1 for centered and 2
                ' for right, so the report is numeric.
                Return Get判定検査(Argments, CInt(App.ActiveDocument.Sections(Args(0)).Footers(Args(3)).Range.Paragraphs(Args(1)).Alignment))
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

    ''' <summary>
    ''' Number format of a list level of the style's list template.
    ''' </summary>
    Public Class スタイル_段落番号_番号書式 : Inherits Office基準
        ''' <summary>
        ''' Looks the style up by name and walks to one level of its list template; an unknown
        ''' style, a style without a template, or a level outside the template's range makes the
        ''' chain fail, which 判定 turns into False.
        ''' </summary>
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スタイル_段落番号_番号書式"
            m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal リストレベル As Integer, ByVal 番号書式 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' NumberFormat is Word's pattern string for the level, such as "%1." where %1
                ' stands for the level-1 counter; this is an exact string match, so "%1" and "%1."
                ' differ.
                Return (App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ListTemplate.ListLevels(CInt(ArgmentsArray(1))).NumberFormat = ArgmentsArray(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The actual format string is reported as stored, so a mismatch shows the exact
                ' placeholder text Word holds.
                Return Get判定検査(Argments, App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ListTemplate.ListLevels(CInt(ArgmentsArray(1))).NumberFormat)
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

    ''' <summary>
    ''' Checks the space after paragraphs defined by a named style; Word keeps this value in points.
    ''' </summary>
    Public Class スタイル_段落書式_後間隔 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スタイル_段落書式_後間隔"
            m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal 間隔 As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' SpaceAfter is compared exactly with the parsed argument, with no tolerance and
                ' no unit conversion, so the expected value must already be given in points.
                Return (App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ParagraphFormat.SpaceAfter = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reporting the stored spacing makes near misses visible, such as 5.95 against an
                ' expected 6.
                Return Get判定検査(Argments, App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ParagraphFormat.SpaceAfter)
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

    ''' <summary>
    ''' Same lookup as the space-after check but for space before paragraphs; the expected value
    ''' must likewise be in points.
    ''' </summary>
    Public Class スタイル_段落書式_前間隔 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スタイル_段落書式_前間隔"
            m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal 間隔 As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' A style name not present in the document's Styles collection throws here, and
                ' the caller sees only False.
                Return (App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ParagraphFormat.SpaceBefore = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' This path is where an unknown style name reaches the caller, as the exception
                ' message.
                Return Get判定検査(Argments, App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).ParagraphFormat.SpaceBefore)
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

    ''' <summary>
    ''' Checks whether the font of a named style is bold.
    ''' </summary>
    Public Class スタイル_フォント太字 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スタイル_フォント太字"
            m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Both sides go through CBool: Word reports Bold as a number, -1 for bold and 0
                ' for not bold, so CBool(-1) = True matches an argument that converts to True; any
                ' other nonzero value also becomes True.
                Return (CBool(App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).Font.Bold) = CBool(ArgmentsArray(1)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The report uses CBool as well, so it shows True or False rather than Word's
                ' numeric code.
                Return Get判定検査(Argments, CBool(App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).Font.Bold))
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

    ''' <summary>
    ''' Checks the font size of a named style, in points.
    ''' </summary>
    Public Class スタイル_フォントサイズ : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スタイル_フォントサイズ"
            m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal サイズ As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The comparison is exact, so a half-point size must be given as 10.5; passing 10
                ' or 11 fails.
                Return (App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).Font.Size = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The size is reported as Word stores it, in points.
                Return Get判定検査(Argments, App.ActiveDocument.Styles(CStr(ArgmentsArray(0))).Font.Size)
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

    ''' <summary>
    ''' Matches the body text of one comment against a Visual Basic Like pattern.
    ''' </summary>
    Public Class コメント_内容_Like : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コメント_内容_Like"
            m_ArgmentsPattern判定 = "ByVal コメント番号 As Integer, ByVal 内容 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Range is the text typed inside the comment, not the commented document text.
                ' Like treats *, ?, # and [ ] as wildcards, so the pattern "*OK*" matches any
                ' comment containing OK. Case sensitivity follows the project's Option Compare
                ' setting.
                Return App.ActiveDocument.Comments(Args(0)).Range.Text Like Args(1)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The full comment text is reported rather than the match result, so the caller
                ' can see what the pattern was tested against.
                Return Get判定検査(Argments, App.ActiveDocument.Comments(Args(0)).Range.Text)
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

    ''' <summary>
    ''' Same pattern match as the comment-content check, but against the document text the comment
    ''' is anchored to.
    ''' </summary>
    Public Class コメント_対象文字列_Like : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コメント_対象文字列_Like"
            m_ArgmentsPattern判定 = "ByVal コメント番号 As Integer, ByVal 対象文字列 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Scope is the range in the document body that the comment marks; a comment
                ' anchored at a single point has empty scope text, which matches "" or "*" but no
                ' pattern that requires characters.
                Return App.ActiveDocument.Comments(Args(0)).Scope.Text Like Args(1)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the anchored text itself, so the caller can compare it with the pattern
                ' by eye.
                Return Get判定検査(Argments, App.ActiveDocument.Comments(Args(0)).Scope.Text)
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

    ''' <summary>
    ''' Compares the document's total comment count with the expected number.
    ''' </summary>
    Public Class コメント_数 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コメント_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' An expected 0 passes for a document with no comments; the count is read fresh
                ' from the active document on each call.
                Return App.ActiveDocument.Comments.Count = Args(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual count, whatever the expected value was.
                Return Get判定検査(Argments, App.ActiveDocument.Comments.Count)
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

    ''' <summary>
    ''' Takes no arguments: the pattern is empty and 判定 never reads Argments, checking only the
    ''' active window's view.
    ''' </summary>
    Public Class コメント_表示 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コメント_表示"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                ' True only when the active window's special split pane is the revisions pane; any
                ' other pane, or a failure reading the window, gives False.
                Return App.ActiveWindow.View.SplitSpecial = Word.WdSpecialPane.wdPaneRevisions
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Checks the style name applied to the text between two character positions of the document.
    ''' </summary>
    Public Class スタイル名 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "スタイル名"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal vスタイル名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' NameLocal is the name in Word's interface language, so the expected name must be
                ' given in that language; Args(0) and Args(1) are character offsets passed to
                ' Range.
                Return App.ActiveDocument.Range(Args(0), Args(1)).Style.NameLocal = Args(2)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the name in its local form, which is what the expected argument has to
                ' match.
                Return Get判定検査(Argments, App.ActiveDocument.Range(Args(0), Args(1)).Style.NameLocal)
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

    ''' <summary>
    ''' Compares the number of sections with the expected count; a Word document always has at least
    ''' one section, so an expected 0 never passes.
    ''' </summary>
    Public Class セクション_数 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "セクション_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return App.ActiveDocument.Sections.Count = Args(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual section count.
                Return Get判定検査(Argments, App.ActiveDocument.Sections.Count)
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

    ''' <summary>
    ''' Checks whether a character range starts with a break character, with an optional flag that
    ''' inverts the result.
    ''' </summary>
    Public Class セクション区切り : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "セクション区切り"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, Optional ByVal 否定 As Boolean = False"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Args(2) is the optional 否定 flag: False asks for a break at the range start, True
                ' asks for anything else.
                If Args(2) = False Then
                    ' Integer.Parse turns the parsed positions into Range bounds. AscW reads only
                    ' the first character of the range text, and 12 is the form-feed code Word
                    ' puts in Range.Text for page and section breaks. Example: Start 100 and End
                    ' 101 over a section break give 12, so the result is True.
                    Return AscW(App.ActiveDocument.Range(Start:=Integer.Parse(Args(0)), End:=Integer.Parse(Args(1))).Text) = 12
                Else
                    ' An empty range (Start equal to End) has empty text, so AscW throws, and the
                    ' negated form also returns False rather than True.
                    Return AscW(App.ActiveDocument.Range(Start:=Integer.Parse(Args(0)), End:=Integer.Parse(Args(1))).Text) <> 12
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Leader of a tab stop of the given range.
    ''' </summary>
    Public Class タブの設定_タブリーダー : Inherits Office基準
        ''' <summary>
        ''' Looks up a tab stop by its index among the stops set on the paragraphs of a range; the
        ''' index counts stops, not positions.
        ''' </summary>
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "タブの設定_タブリーダー"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal タブストップ As Integer, ByVal タブリーダー As Word.WdTabLeader"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Example: range 0 to 10, stop 1 and wdTabLeaderDots give True when the first tab
                ' stop on those paragraphs draws dots; a range with fewer stops than the index
                ' throws and gives False.
                Return (App.ActiveDocument.Range(CInt(ArgmentsArray(0)), CInt(ArgmentsArray(1))).ParagraphFormat.TabStops(CInt(ArgmentsArray(2))).Leader = ArgmentsArray(3))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The leader is reported as Word's enum value.
                Return Get判定検査(Argments, App.ActiveDocument.Range(CInt(ArgmentsArray(0)), CInt(ArgmentsArray(1))).ParagraphFormat.TabStops(CInt(ArgmentsArray(2))).Leader)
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

    ''' <summary>
    ''' Checks the position of one tab stop; the fifth argument is required here and inverts the
    ''' result.
    ''' </summary>
    Public Class タブの設定_位置 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "タブの設定_位置"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal タブストップ As Integer, ByVal タブ位置 As Single, ByVal 否定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Xor applies the flag. Equal positions with 否定 False give True Xor False = True,
                ' and with 否定 True give True Xor True = False; unequal positions give the
                ' opposite. Position is in points and is compared exactly after CSng.
                Return ((App.ActiveDocument.Range(CInt(ArgmentsArray(0)), CInt(ArgmentsArray(1))).ParagraphFormat.TabStops(CInt(ArgmentsArray(2))).Position = CSng(ArgmentsArray(3))) Xor CBool(ArgmentsArray(4)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The report ignores 否定 and shows only the stop's position in points.
                Return Get判定検査(Argments, App.ActiveDocument.Range(CInt(ArgmentsArray(0)), CInt(ArgmentsArray(1))).ParagraphFormat.TabStops(CInt(ArgmentsArray(2))).Position)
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

    ''' <summary>
    ''' Checks the document's default tab stop interval; the expected value is given in millimetres.
    ''' </summary>
    Public Class タブの設定_既定のタブ位置 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "タブの設定_既定のタブ位置"
            m_ArgmentsPattern判定 = "ByVal 位置mm As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The argument is converted to points before an exact comparison: 10 mm becomes
                ' about 28.35 pt, so a stored interval rounded differently fails.
                Return App.ActiveDocument.DefaultTabStop = App.MillimetersToPoints(CSng(Args(0)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The report gives DefaultTabStop in points, not millimetres, so it will not read
                ' back as the number that was passed in.
                Return Get判定検査(Argments, CStr(App.ActiveDocument.DefaultTabStop))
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

    ''' <summary>
    ''' Checks the alignment of one tab stop in a range, using the same range bounds and stop index
    ''' as the leader and position checks.
    ''' </summary>
    Public Class タブの設定_配置 : Inherits Office基準
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "タブの設定_配置"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal タブストップ As Integer, ByVal 配置 As Word.WdTabAlignment"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' ArgmentsArray(3) is the expected WdTabAlignment; it stays an Object, so the
                ' comparison with Word's enum is late bound.
                Return (App.ActiveDocument.Range(CInt(ArgmentsArray(0)), CInt(ArgmentsArray(1))).ParagraphFormat.TabStops(CInt(ArgmentsArray(2))).Alignment = ArgmentsArray(3))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The alignment is reported as Word's enum value for the selected stop.
                Return Get判定検査(Argments, App.ActiveDocument.Range(CInt(ArgmentsArray(0)), CInt(ArgmentsArray(1))).ParagraphFormat.TabStops(CInt(ArgmentsArray(2))).Alignment)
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
