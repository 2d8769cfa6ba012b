' Defines PowerPoint check criteria that each inspect one property of the active presentation: a
' slide's transition settings, the font formatting or text of a shape, or a hyperlink's address or
' type. Every class records an ID and a parameter pattern in its constructor. Both 判定 and 判定検査
' expand the caller's argument string with CommonCode.GetArgments against that pattern, then walk
' App.ActivePresentation by slide number, and by shape or hyperlink number where needed, down to
' the property. 判定 compares that property with the first argument and turns any exception into
' False. 判定検査 instead passes the argument string, together with the actual value or the exception
' message, to Get判定検査.
Namespace PowerPoint基準

#Region "スライド切り替え情報関連"

    ''' <summary>
    ''' Checks whether a slide advances automatically after a set time, by comparing
    ''' SlideShowTransition.AdvanceOnTime with an MsoTriState argument.
    ''' </summary>
    Public Class スライド切り替え情報_一定時間後に切り替え
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            ' The ID string repeats the class name; the Setup and Remove patterns stay empty, so
            ' the methods below only ever use the 判定 pattern.
            m_Office基準ID = "スライド切り替え情報_一定時間後に切り替え"
            ' The parameter order fixes the array indexes: 0 is the expected MsoTriState and 1 is
            ' the 1-based slide number, so an argument string with the two values swapped looks up
            ' the wrong slide.
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The ArrayList element is typed Object, so the comparison with the enum is
                ' late-bound; with msoTrue (-1) passed and auto-advance switched on, the values
                ' match and Result is True. A slide number outside the Slides collection throws
                ' and lands in the Catch.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.AdvanceOnTime = arrayArgments(0) '実際に検査を行っている箇所
                Return Result
            Catch ex As Exception
                ' Any failure, such as a bad slide number or an unparsable argument, comes back as
                ' the same False as a genuine mismatch; only 判定検査 shows the cause.
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' CInt turns the enum into its number, so Get判定検査 receives -1 for msoTrue or 0 for
                ' msoFalse, not the member name.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.AdvanceOnTime))
            Catch ex As Exception
                ' On failure the exception text takes the place of the actual value, so the report
                ' still carries the original argument string.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Reads the application from the structure given to the constructor on every access, so
        ''' ActivePresentation is whichever presentation is active at the moment of the check.
        ''' </summary>
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks a slide's automatic advance time, in seconds, against a Single argument.
    ''' </summary>
    Public Class スライド切り替え情報_切り替え時間
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "スライド切り替え情報_切り替え時間"
            ' Index 0 is the expected time and index 1 is the slide number, following the
            ' parameter order of this pattern.
            m_ArgmentsPattern判定 = "ByVal 時間 As Single, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The comparison has no tolerance: for a slide set to 5 seconds, an argument of 5
                ' matches but 5.01 does not. The Object element is converted at run time for the
                ' comparison.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.AdvanceTime = arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' AdvanceTime goes to the report as the Single itself, without CInt, so fractional
                ' seconds such as 2.5 are kept.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.AdvanceTime)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks a slide's transition speed against a PpTransitionSpeed argument.
    ''' </summary>
    Public Class スライド切り替え情報_切り替え速度
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "スライド切り替え情報_切り替え速度"
            m_ArgmentsPattern判定 = "ByVal 速度 As PpTransitionSpeed, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' A late-bound comparison of the Speed enum with the Object element; a slide that
                ' has no matching speed setting simply yields False.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.Speed = arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' CInt reports the speed as its numeric enum code, so the argument must be given
                ' in that same form to match in 判定.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.Speed))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks which entry effect a slide's transition uses, against a PpEntryEffect argument.
    ''' </summary>
    Public Class スライド切り替え情報_特殊効果
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "スライド切り替え情報_特殊効果"
            m_ArgmentsPattern判定 = "ByVal 切り替え時特殊効果 As PpEntryEffect, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' EntryEffect is the effect applied when the slide appears in the show; the
                ' argument has to equal its PpEntryEffect code exactly for Result to be True.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.EntryEffect = arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The effect is reported as its numeric code, so a failed check shows which code
                ' the slide actually carries.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.EntryEffect))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks whether a slide is hidden from the slide show, against an MsoTriState argument.
    ''' </summary>
    Public Class スライド切り替え情報_非表示
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "スライド切り替え情報_非表示"
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Hidden is msoTrue when the show skips the slide, so passing msoFalse (0)
                ' succeeds for a slide that is shown normally.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.Hidden = arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Reported as -1 or 0 after CInt, matching the numbers used in the argument.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(1))).SlideShowTransition.Hidden))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
#End Region

#Region "テキスト関連"
    ''' <summary>
    ''' Checks the font size of the text in one shape on one slide.
    ''' </summary>
    Public Class テキスト_フォントサイズ
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "テキスト_フォントサイズ"
            ' Three parameters: index 0 is the expected size as text, index 1 the shape number
            ' within the slide and index 2 the slide number; the size stays a String because it is
            ' run through Single.Parse below.
            m_ArgmentsPattern判定 = "ByVal フォントサイズ As String, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Single.Parse follows the current culture, so "10.5" becomes 10.5 only where the
                ' dot is the decimal separator. A shape without a text frame raises an error,
                ' which ends in False.
                Dim Result As Boolean = (App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Size = Single.Parse(arrayArgments(0)))
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The size is reported as the raw Single, for example 18 for an 18-point range.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Size)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' 下線チェック
    ''' </summary>
    Public Class テキスト_下線
        Inherits Office基準
        ''' <summary>
        ''' Checks underlining of a shape's text, using the same three-argument layout as the font
        ''' size check: state, shape number, slide number.
        ''' </summary>
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "テキスト_下線"
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Over a range whose characters differ, Underline returns msoTriStateMixed (-2),
                ' which matches neither msoTrue nor msoFalse, so such text fails whichever state
                ' is asked for.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Underline = arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' CInt gives -1, 0 or -2 for on, off or mixed, which is the value Get判定検査 shows.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Underline))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' 太字チェック
    ''' </summary>
    Public Class テキスト_太字
        Inherits Office基準
        ''' <summary>
        ''' Checks bold text in a shape, with the same argument layout and tri-state rules as the
        ''' underline check.
        ''' </summary>
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "テキスト_太字"
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' An argument of -1 passes only when Bold reports msoTrue for the whole text
                ' range; partly bold text reports the mixed state and fails.
                Dim Result As Boolean = (App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Bold = arrayArgments(0))
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Bold))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' 影付きチェック
    ''' </summary>
    Public Class テキスト_影付き
        Inherits Office基準
        ''' <summary>
        ''' Checks the text shadow of a shape's characters, with the same argument layout as the
        ''' other font checks.
        ''' </summary>
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "テキスト_影付き"
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Font.Shadow is the shadow of the characters, not the shape's own shadow effect;
                ' the comparison follows the same tri-state rule as Bold and Underline.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Shadow = arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Font.Shadow))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks a shape's whole text against a pattern rather than for exact equality.
    ''' </summary>
    Public Class テキスト_文字列_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "テキスト_文字列_Like"
            ' Index 0 is the pattern, index 1 the shape number and index 2 the slide number.
            m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The first argument is a VB Like pattern, not a literal: "Hello*" matches the
                ' text "Hello World", and a literal * or ? in the expected text must be written as
                ' [*] or [?]. Case sensitivity follows the Option Compare setting in effect.
                Dim Result As Boolean = (App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Text Like arrayArgments(0))
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Reports the full text of the frame, so a failed pattern can be set against what
                ' the shape actually holds.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Shapes(Integer.Parse(arrayArgments(1))).TextFrame.TextRange.Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

#End Region

#Region "ノート関連"

#End Region

#Region "ハイパーリンク"
    ''' <summary>
    ''' Checks the address of one hyperlink on a slide against a Like pattern.
    ''' </summary>
    Public Class ハイパーリンク_アドレス_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "ハイパーリンク_アドレス_Like"
            ' Index 0 is the pattern, index 1 the hyperlink's position in the slide's Hyperlinks
            ' collection and index 2 the slide number.
            m_ArgmentsPattern判定 = "ByVal アドレス As String, ByVal ハイパーリンク番号 As Integer, ByVal スライド番号 As Intege"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' Hyperlinks is indexed from 1 and an index past its end throws into the Catch.
                ' Because Like is used, "*.pdf" accepts any address ending in .pdf.
                Dim Result As Boolean = App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Hyperlinks(Integer.Parse(arrayArgments(1))).Address Like arrayArgments(0)
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The actual address string is reported unchanged, which makes a mismatch against
                ' the pattern easy to read.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Hyperlinks(Integer.Parse(arrayArgments(1))).Address)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the kind of a hyperlink on a slide against an MsoHyperlinkType argument.
    ''' </summary>
    Public Class ハイパーリンク_タイプ
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造) '基底コンストラクタの実行

            m_Office基準ID = "ハイパーリンク_タイプ"
            m_ArgmentsPattern判定 = "ByVal タイプ As MsoHyperlinkType, ByVal ハイパーリンク番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The hyperlink index is passed to Hyperlinks as the array element itself, so it
                ' is converted from Object to Integer at run time rather than by Integer.Parse.
                ' Type is then compared late-bound with the argument.
                Dim Result As Boolean = (App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Hyperlinks(arrayArgments(1)).Type = arrayArgments(0))
                Return Result
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim arrayArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定) '判定パターンに合わせて引数を展開して配列に収納
                ' The type is reported as its numeric MsoHyperlinkType code after CInt, in the
                ' same form that 判定 expects as its first argument.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(arrayArgments(2))).Hyperlinks(arrayArgments(1)).Type))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

#End Region

End Namespace
