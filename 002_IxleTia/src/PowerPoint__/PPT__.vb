' Checks one property of one shape on one slide of the active PowerPoint presentation against an
' expected value, with one class per property checked: top and left position, vertical flip, font
' colour, fill colour, entry animation, gradient style and type, and group item count. Every class
' follows the same path: the constructor registers an ID and a 判定 argument pattern with the
' Office基準 base, 判定 parses the incoming string against that pattern through
' CommonCode.GetArgments, finds the shape by slide and shape index, and returns whether the
' property matches, and 判定検査 repeats the parse and lookup to hand the actual value, or the
' exception message, to Get判定検査. The only shared state is the Office構造 given to the base, whose
' App is cast to a PowerPoint Application on each access, so a presentation must be open and
' active before either method is called. Any failure, such as an unparsable number or a missing
' slide or shape, makes 判定 return False instead of throwing.
Imports Microsoft.Office.Core
Imports powerpoint = Microsoft.Office.Interop.PowerPoint

Namespace PowerPoint基準
    ''' <summary>
    ''' PowerPoint 図形_上位置 クラス
    ''' </summary>
    Public Class 図形_上位置
        Inherits Office基準

#Region "処理 - PowerPoint図形_上位置"
        ''' <summary>
        ''' PowerPoint 図形_上位置 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            ' Hands the Office構造 to the base class; the App property below reads it back through
            ' m_Office構造, so every later lookup depends on this call.
            MyBase.New(Office構造)
            ' The ID string is the same text as the class name.
            m_Office基準ID = "図形_上位置"
            ' The order of parameters here fixes the ArrayList indices used below: 0 is 位置, 1 is
            ' 誤差, 2 is 画像番号 (used as the shape index) and 3 is スライド番号. The pattern declares 誤差 as
            ' 0 and both indices as 1 by default.
            m_ArgmentsPattern判定 = "ByVal 位置 As Single, Optional ByVal 誤差 As Integer = 0, Optional ByVal 画像番号 As Integer = 1, Optional ByVal スライド番号 As Integer = 1"
            ' Only the 判定 pattern is filled in; this class defines no setup or remove arguments.
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                ' Splits the raw argument string according to m_ArgmentsPattern判定; its elements
                ' are read by position, so changing the pattern order means changing every index
                ' below.
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Passes when Top lies in the closed range 位置 ± 誤差. Example: 位置 100 and 誤差 5 give
                ' 95 to 105, so a Top of 97.5 is True and 105.1 is False; with 誤差 0 the Top must
                ' equal 位置 exactly. Because VB's And does not short-circuit, both comparisons run
                ' and the shape is looked up twice.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(3))).Shapes(Integer.Parse(_Argments(2))).Top >= Single.Parse(_Argments(0)) - Single.Parse(_Argments(1)) And
                       App.ActivePresentation.Slides(Integer.Parse(_Argments(3))).Shapes(Integer.Parse(_Argments(2))).Top <= Single.Parse(_Argments(0)) + Single.Parse(_Argments(1))
            Catch ex As Exception
                ' Parse errors, an out-of-range slide or shape index, or a missing active
                ' presentation all end here, so a failed lookup reads the same as a mismatch.
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Top goes to Get判定検査 as a Single without conversion, so fractional positions are
                ' kept; the raw argument string, not the parsed list, is passed alongside it.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(_Argments(3))).Shapes(Integer.Parse(_Argments(2))).Top)
            Catch ex As Exception
                ' On failure the exception message takes the place of the measured value, so the
                ' inspection output still shows why the check could not run.
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                ' Casts on every access rather than caching; if m_Office構造.App is not a PowerPoint
                ' Application the cast throws, which the callers' Try blocks turn into False or an
                ' error message.
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_垂直方向の反転 クラス
    ''' </summary>
    Public Class 図形_垂直方向の反転
        Inherits Office基準

#Region "処理 - PowerPoint図形_垂直方向の反転"
        ''' <summary>
        ''' PowerPoint 図形_垂直方向の反転 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_垂直方向の反転"
            ' Unlike the position checks, every argument is required and the slide number sits at
            ' index 2 and the shape number at index 1, with the expected state at index 0.
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                ' Same parsing step as the other classes, with index meanings taken from this
                ' class's own pattern.
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' VerticalFlip is an MsoTriState, so the expected value must be given as its
                ' number: msoTrue is -1 and msoFalse is 0. The ArrayList element is an Object, so
                ' the comparison is late bound and converts it to a number; if it cannot convert,
                ' the exception path returns False.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).VerticalFlip = _Argments(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' CInt turns the MsoTriState into its plain number, -1 for flipped and 0 for not,
                ' so the inspection output matches the form 判定 expects as input.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).VerticalFlip))
            Catch ex As Exception
                ' Reports the exception text instead of a state so a wrong slide or shape index is
                ' visible in the inspection result.
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_フォントの色 クラス
    ''' </summary>
    Public Class 図形_フォントの色
        Inherits Office基準

#Region "処理 - PowerPoint 図形_フォントの色"
        ''' <summary>
        ''' PowerPoint 図形_フォントの色 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_フォントの色"
            ' The expected colour is a PpColorSchemeIndex, meaning a slot in the slide's colour
            ' scheme rather than a concrete RGB value; 図形_フォントの色2 checks the RGB value instead.
            m_ArgmentsPattern判定 = "ByVal 色 As PpColorSchemeIndex, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio フォントの色を判定"
        ''' <summary>
        ''' Dalrorio フォントの色を判定する
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Reads the font colour of the whole text range of the shape's text frame. If the
                ' shape cannot supply a text frame the access throws and the check returns False.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).TextFrame.TextRange.Font.Color.SchemeColor = _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Converts the scheme index enum to its number so it can be compared directly with
                ' the value written in the 判定 arguments.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).TextFrame.TextRange.Font.Color.SchemeColor))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_フォントの色2 クラス
    ''' </summary>
    Public Class 図形_フォントの色2
        Inherits Office基準

#Region "処理 - PowerPoint 図形_フォントの色"
        ''' <summary>
        ''' PowerPoint 図形_フォントの色 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_フォントの色2"
            ' Index 0 holds the colour as one integer in the RGB packing red + green × 256 + blue
            ' × 65536.
            m_ArgmentsPattern判定 = "ByVal RGBG色 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Compares the packed font RGB integer with the expected integer. Example: pure
                ' red is 255 and pure blue is 16711680, so the expected value must be given in
                ' this packed form, not as separate components.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).TextFrame.TextRange.Font.Color.RGB =
                       _Argments(0)
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Returns the packed RGB integer, which can be pasted back as the expected value
                ' for 判定.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).TextFrame.TextRange.Font.Color.RGB))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_塗りつぶしの色 クラス
    ''' </summary>
    Public Class 図形_塗りつぶしの色
        Inherits Office基準

#Region "処理 - PowerPoint 図形_塗りつぶしの色"
        ''' <summary>
        ''' PowerPoint 図形_塗りつぶしの色 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_塗りつぶしの色"
            ' The components are declared in R, B, G order, so index 1 is blue and index 2 is
            ' green; the shape and slide numbers follow at indices 3 and 4.
            m_ArgmentsPattern判定 = "ByVal R As Integer, ByVal B As Integer, ByVal G As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 塗りつぶしの色"
        ''' <summary>
        ''' Dalrorio 塗りつぶしの色
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Indices 0, 2, 1 reorder the R, B, G pattern into the red, green, blue order RGB
                ' needs. Example: R=255, B=0, G=128 gives RGB(255, 128, 0) = 255 + 128 × 256 =
                ' 33023, compared with the fill's foreground RGB.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(4))).Shapes(Integer.Parse(_Argments(3))).Fill.ForeColor.RGB =
                        RGB(CInt(_Argments(0)), CInt(_Argments(2)), CInt(_Argments(1)))

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Reports the fill colour as a single packed integer, not as the three components
                ' 判定 takes, so it has to be unpacked to compare it with those arguments.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(4))).Shapes(Integer.Parse(_Argments(3))).Fill.ForeColor.RGB))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_塗りつぶしの色2 クラス
    ''' </summary>
    Public Class 図形_塗りつぶしの色2
        Inherits Office基準

#Region "処理 - PowerPoint 図形_塗りつぶしの色2"
        ''' <summary>
        ''' PowerPoint 図形_塗りつぶしの色 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_塗りつぶしの色2"
            ' Same argument shape as the font scheme-colour check, but applied to the fill rather
            ' than to text.
            m_ArgmentsPattern判定 = "ByVal 色 As PpColorSchemeIndex, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 塗りつぶしの色"
        ''' <summary>
        ''' Dalrorio 塗りつぶしの色
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Compares the fill foreground's scheme slot with the expected PpColorSchemeIndex
                ' number; the late-bound Object comparison converts the argument, and a failed
                ' conversion ends in False.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.ForeColor.SchemeColor =
                       _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Returns the scheme slot number, letting a check that fails be inspected against
                ' the index that was expected.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.ForeColor.SchemeColor))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_塗りつぶしの色3 クラス
    ''' </summary>
    Public Class 図形_塗りつぶしの色3
        Inherits Office基準

#Region "処理 - PowerPoint 図形_塗りつぶしの色3"
        ''' <summary>
        ''' PowerPoint 図形_塗りつぶしの色3 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_塗りつぶしの色3"
            ' Takes the fill colour as one packed RGB integer, unlike 図形_塗りつぶしの色 which takes the
            ' three components separately.
            m_ArgmentsPattern判定 = "ByVal 色RGB As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 塗りつぶしの色3"
        ''' <summary>
        ''' Dalrorio 塗りつぶしの色3
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Example: an expected value of 33023 matches the same fill that 図形_塗りつぶしの色
                ' matches with R=255, B=0, G=128.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.ForeColor.RGB =
                       _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Output is the same packed integer form that index 0 of the 判定 arguments uses.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.ForeColor.RGB))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_左位置 クラス
    ''' </summary>
    Public Class 図形_左位置
        Inherits Office基準

#Region "処理 - PowerPoint図形_左位置"
        ''' <summary>
        ''' PowerPoint 図形_左位置 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_左位置"
            ' Same argument layout and defaults as 図形_上位置, so the shape index is at 2 and the
            ' slide index at 3.
            m_ArgmentsPattern判定 = "ByVal 位置 As Single, Optional ByVal 誤差 As Integer = 0, Optional ByVal 画像番号 As Integer = 1, Optional ByVal スライド番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Same tolerance test as the top position check, applied to Left. Example: 位置 50
                ' and 誤差 2 accept any Left from 48 to 52 inclusive.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(3))).Shapes(Integer.Parse(_Argments(2))).Left >= Single.Parse(_Argments(0)) - Single.Parse(_Argments(1)) And
                       App.ActivePresentation.Slides(Integer.Parse(_Argments(3))).Shapes(Integer.Parse(_Argments(2))).Left <= Single.Parse(_Argments(0)) + Single.Parse(_Argments(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Left is passed as a Single, so fractional point positions are kept in the
                ' inspection output.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(_Argments(3))).Shapes(Integer.Parse(_Argments(2))).Left)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_アニメーション_開始タイプ クラス
    ''' </summary>
    Public Class 図形_アニメーション_開始タイプ
        Inherits Office基準

#Region "処理 - PowerPoint図形_アニメーション_開始タイプ"
        ''' <summary>
        ''' PowerPoint 図形_アニメーション_開始タイプ 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_アニメーション_開始タイプ"
            ' Index 0 is a PpEntryEffect number identifying the entry animation effect expected on
            ' the shape.
            m_ArgmentsPattern判定 = "ByVal タイプ As PpEntryEffect, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Reads the effect through the shape's AnimationSettings; the expected value must
                ' be given as the enum's number for the late-bound comparison to convert it.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).AnimationSettings.EntryEffect = _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' CInt gives the PpEntryEffect number, which is the form 判定 expects at index 0.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).AnimationSettings.EntryEffect))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_グラデーション_スタイル クラス
    ''' </summary>
    Public Class 図形_グラデーション_スタイル
        Inherits Office基準

#Region "処理 - PowerPoint図形_グラデーション_スタイル"
        ''' <summary>
        ''' PowerPoint 図形_グラデーション_スタイル 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_グラデーション_スタイル"
            ' Index 0 is an MsoGradientStyle number describing the direction of the fill gradient.
            m_ArgmentsPattern判定 = "ByVal スタイル As MsoGradientStyle, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Compares the fill's GradientStyle with the expected style number; errors raised
                ' while reading the fill, including a bad index, make the result False.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.GradientStyle = _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Reports the gradient style as a number so it can be copied into the 判定
                ' arguments.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.GradientStyle))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_グラデーション_タイプ クラス
    ''' </summary>
    Public Class 図形_グラデーション_タイプ
        Inherits Office基準

#Region "処理 - PowerPoint図形_グラデーション_タイプ"
        ''' <summary>
        ''' PowerPoint 図形_グラデーション_タイプ 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_グラデーション_タイプ"
            ' Index 0 is an MsoGradientColorType number, the kind of colour gradient, which is
            ' separate from the style checked by the previous class.
            m_ArgmentsPattern判定 = "ByVal タイプ As MsoGradientColorType, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Compares the fill's GradientColorType with the expected number, with the
                ' argument converted by late binding.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.GradientColorType = _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Returns the gradient colour type as its number, matching the input form of 判定.
                Return Get判定検査(Argments, CInt(App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).Fill.GradientColorType))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' PowerPoint 図形_グループアイテム_数 クラス
    ''' </summary>
    Public Class 図形_グループアイテム_数
        Inherits Office基準

#Region "処理 - PowerPoint図形_グループアイテム_数"
        ''' <summary>
        ''' PowerPoint 図形_グループアイテム_数 初期化処理
        ''' </summary>
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_グループアイテム_数"
            ' Index 0 is the expected number of items inside the group; the shape and slide
            ' numbers follow at 1 and 2.
            m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
#End Region

#Region "処理 - Dalrorio 判定"
        ''' <summary>
        ''' Dalrorio 判定処理
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        ''' <returns>Dalrorio 判定結果 True 条件一致 False 合致せず</returns>
        Public Overrides Function 判定(Argments As String) As Boolean
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Compares the count of shapes inside the group shape with the expected number. If
                ' GroupItems cannot be read for the shape, the exception path returns False
                ' instead of a count of zero.
                Return App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).GroupItems.Count = _Argments(0)

            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "処理 - Dalrorio 判定検査戻り値取得"
        ''' <summary>
        ''' Dalrorio 判定検査のための戻り値を取得する
        ''' </summary>
        ''' <param name="Argments">Dalrorio 文基準の動詞に合わせて、入力された引数の配列</param>
        Public Overrides Function 判定検査(Argments As String) As String
            Dim _Argments As ArrayList
            Try
                _Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' GroupItems.Count is already an Integer, so unlike the enum checks no CInt
                ' conversion is needed before it is reported.
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(_Argments(2))).Shapes(Integer.Parse(_Argments(1))).GroupItems.Count)
            Catch ex As Exception
                ' Errors such as an unreadable GroupItems or a bad index are reported as the
                ' exception text.
                Return Get判定検査(Argments, ex.Message)
            End Try

        End Function
#End Region

#Region "アクセス - PowerPoint.Application インスタンスへのアクセス"
        ''' <summary>
        ''' PowerPoint 基準にアクセスする際に、PowerPoint インスタンスにアクセスするプロパティ
        ''' </summary>
        ''' <value>対象の PowerPoint インスタンス</value>
        ''' <returns>対象の PowerPoint インスタンス</returns>
        Protected ReadOnly Property App As powerpoint.Application
            Get
                ' Same per-access cast as in the other classes; each class keeps its own copy of
                ' this property.
                Return CType(m_Office構造.App, powerpoint.Application)
            End Get
        End Property
#End Region

    End Class
End Namespace
