' Defines five PowerPoint check rules, each a subclass of Office基準 that reads one text property of
' a shape in the active presentation and compares it with an expected value. Each constructor
' stores a rule ID and an argument pattern, and GetArgments later uses that pattern to split the
' runtime argument string into an ArrayList in the pattern's parameter order. 判定 returns pass or
' fail and turns every exception into False. 判定検査 passes the actual value, or the exception
' message if reading it fails, to Get判定検査 for reporting. The first three rules look at a shape on
' a design's slide master, the last two at a shape on a numbered slide.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準

    ''' <summary>
    ''' Checks the font size of the text in one shape on the slide master of one design.
    ''' </summary>
    Public Class スライドマスタ_テキスト_フォントサイズ
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            ' The PowerPoint-specific structure is stored through the base type, so App below must
            ' cast it back to reach the PowerPoint object model.
            MyBase.New(CType(Office構造, Office構造))

            m_Office基準ID = "スライドマスタ_テキスト_フォントサイズ"
            ' The order here fixes the list indexes used below: expected value at 0, shape number
            ' at 1, design number at 2.
            m_ArgmentsPattern判定 = "ByVal サイズ As Single,ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            ' Setup and Remove take no arguments for this rule.
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Single.Parse follows the current culture's number format, so "10.5" may fail to
                ' parse under a culture that uses a comma as the decimal separator.
                Dim サイズ As Single = Single.Parse(オブジェクト(0))
                Dim サイズ2 As Single
                Dim 図形番号 As Integer = Integer.Parse(オブジェクト(1))
                Dim デザイン番号 As Integer = Integer.Parse(オブジェクト(2))

                サイズ2 = App.ActivePresentation.Designs(デザイン番号).SlideMaster.Shapes(図形番号).TextFrame.TextRange.Font.Size
                ' Exact Single equality: an expected "18" parses to 18.0 and matches a font size
                ' of 18, but 18.01 does not.
                Return (サイズ = サイズ2)
            Catch er As Exception
                Return False
            End Try


        End Function

        ''' <summary>
        ''' Reports the actual value without comparing it, so only the shape and design indexes are
        ''' parsed and the expected value at index 0 may be anything.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                Dim 図形番号 As Integer = Integer.Parse(オブジェクト(1))
                Dim デザイン番号 As Integer = Integer.Parse(オブジェクト(2))
                Dim サイズ As Single = App.ActivePresentation.Designs(デザイン番号).SlideMaster.Shapes(図形番号).TextFrame.TextRange.Font.Size
                Return Get判定検査(Argments, サイズ)
            Catch er As Exception
                ' On failure the exception text takes the place of the measured value, so the
                ' report still explains why nothing was read.
                Return Get判定検査(Argments, er.Message)
            End Try

        End Function

        ''' <summary>
        ''' Each class repeats this cast because the stored structure is typed only as the common
        ''' base.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the font color of the text in one shape on the slide master of one design.
    ''' </summary>
    Public Class スライドマスタ_テキスト_フォント色
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(CType(Office構造, Office構造))

            m_Office基準ID = "スライドマスタ_テキスト_フォント色"
            m_ArgmentsPattern判定 = "ByVal 色 As Integer,ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The expected color is the integer RGB value PowerPoint uses, red + green×256 +
                ' blue×65536. For example, pure blue is 16711680.
                Dim 色 As Integer = Integer.Parse(オブジェクト(0))
                Dim 色2 As Integer
                Dim 図形番号 As Integer = Integer.Parse(オブジェクト(1))
                Dim デザイン番号 As Integer = Integer.Parse(オブジェクト(2))

                色2 = App.ActivePresentation.Designs(デザイン番号).SlideMaster.Shapes(図形番号).TextFrame.TextRange.Font.Color.RGB
                ' Matches only when all three color channels are exactly equal.
                Return (色 = 色2)
            Catch er As Exception
                Return False
            End Try


        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                Dim 図形番号 As Integer = Integer.Parse(オブジェクト(1))
                Dim デザイン番号 As Integer = Integer.Parse(オブジェクト(2))

                ' The report carries the raw integer, not separate channel values.
                Return Get判定検査(Argments, App.ActivePresentation.Designs(デザイン番号).SlideMaster.Shapes(図形番号).TextFrame.TextRange.Font.Color.RGB)
            Catch er As Exception
                Return Get判定検査(Argments, er.Message)
            End Try

        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the left position of the text range in one shape on a design's slide master, read
    ''' from BoundLeft.
    ''' </summary>
    Public Class スライドマスタ_テキスト_インデント
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(CType(Office構造, Office構造))

            m_Office基準ID = "スライドマスタ_テキスト_インデント"
            m_ArgmentsPattern判定 = "ByVal インデント As Single,ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' BoundLeft is a position in points on the slide, so the expected value must be
                ' given in the same unit.
                Dim インデント As Single = Single.Parse(オブジェクト(0))
                Dim インデント2 As Single
                Dim 図形番号 As Integer = Integer.Parse(オブジェクト(1))
                Dim デザイン番号 As Integer = Integer.Parse(オブジェクト(2))

                インデント2 = App.ActivePresentation.Designs(デザイン番号).SlideMaster.Shapes(図形番号).TextFrame.TextRange.BoundLeft
                ' As with font size, this is an exact floating-point match, so a fractional
                ' position must be given exactly.
                Return (インデント = インデント2)
            Catch er As Exception
                Return False
            End Try


        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                Dim 図形番号 As Integer = Integer.Parse(オブジェクト(1))
                Dim デザイン番号 As Integer = Integer.Parse(オブジェクト(2))

                ' Reports BoundLeft, so the value shown is the same quantity that 判定 compares.
                Return Get判定検査(Argments, App.ActivePresentation.Designs(デザイン番号).SlideMaster.Shapes(図形番号).TextFrame.TextRange.BoundLeft)
            Catch er As Exception
                Return Get判定検査(Argments, er.Message)
            End Try

        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the font name of the text in one shape on a numbered slide against a pattern with
    ''' wildcards.
    ''' </summary>
    Public Class テキスト_フォント名_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(CType(Office構造, Office構造))

            m_Office基準ID = "テキスト_フォント名_Like"
            ' The third index is a slide number in the presentation, not a design number as in the
            ' slide-master rules above.
            m_ArgmentsPattern判定 = "ByVal フォント名 As String, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' VB's Like operator treats the expected name as a pattern: * matches any run of
                ' characters, ? one character, # one digit and [..] a character set. For example,
                ' "A*" matches any name starting with A.
                Dim 戻値 As Boolean = App.ActivePresentation.Slides(Integer.Parse(オブジェクト(2))).Shapes(Integer.Parse(オブジェクト(1))).TextFrame.TextRange.Font.Name Like オブジェクト(0)
                Return 戻値
            Catch er As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The font name is reported as it stands, so it can be compared by eye with the
                ' pattern.
                Dim 判定対象 As String = App.ActivePresentation.Slides(Integer.Parse(オブジェクト(2))).Shapes(Integer.Parse(オブジェクト(1))).TextFrame.TextRange.Font.Name

                Return Get判定検査(Argments, 判定対象)
            Catch er As Exception
                Return Get判定検査(Argments, er.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the font color of the text in one shape on a numbered slide.
    ''' </summary>
    Public Class テキスト_色
        Inherits Office基準
        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(CType(Office構造, Office構造))

            m_Office基準ID = "テキスト_色"
            m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean

            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The integer RGB is compared with the value parsed as Single. A 24-bit color
                ' value fits exactly in Single, so "255" matches red, and "255.0" matches it as
                ' well.
                Dim 戻値 As Boolean = App.ActivePresentation.Slides(Integer.Parse(オブジェクト(2))).Shapes(Integer.Parse(オブジェクト(1))).TextFrame.TextRange.Font.Color.RGB = Single.Parse(オブジェクト(0))
                Return 戻値
            Catch er As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim オブジェクト As ArrayList  '実行時の引数を解析

                オブジェクト = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reads the same property as 判定 but keeps it as Integer for the report.
                Dim 判定対象 As Integer = App.ActivePresentation.Slides(Integer.Parse(オブジェクト(2))).Shapes(Integer.Parse(オブジェクト(1))).TextFrame.TextRange.Font.Color.RGB

                Return Get判定検査(Argments, 判定対象)
            Catch er As Exception
                Return Get判定検査(Argments, er.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class

End Namespace
