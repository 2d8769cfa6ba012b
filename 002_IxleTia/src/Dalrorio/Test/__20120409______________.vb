' Checks properties of Access report controls and report printer settings by opening a named
' report and comparing one value against an expected value. Each checker class in Access基準 takes
' an argument string, splits it by its own argument pattern, opens the report hidden in print
' preview through the shared Access操作 object, and then reads the value through the
' Access.Application held in its Office構造. 判定 gives only pass or fail, with any exception counted
' as fail. 判定検査 passes the actual value, or the exception message, to Get判定検査 for display. The
' unit tests build each checker on App基準() and call Assert with expected values and a target.
Imports IxleTia
Imports Access = Microsoft.Office.Interop.Access

#Region "01.テスト定義"
#If TEST Then

Imports Dalrorio.テストTools
Imports T = Dalrorio.テストTools.テストオブジェクト
Imports IxleTia.Access基準

Namespace Global.Dalrorio.Test
#Region "11-12_レポート"
#Region "11-12-02_コントロール"
#Region "11-12-02-03_書式"
Partial Public Class ユニットテスト
    ''' <summary>
    ''' The attribute ties this test to its checker kind; each test below follows the same pattern
    ''' of one attribute, one checker and one Assert call.
    ''' </summary>
    <Test(T.レポート_コントロール_書式)>
    Public Sub _11_12_02_03_書式()
        ' The checker gets the Office構造 from App基準(), so its App property reads from that
        ' application while the report is opened through Dalrorio.App構造.App操作.
        With Me.Asserter(New レポート_コントロール_書式(App基準()))
            ' Expected format text comes first and the target second; the checker's argument
            ' pattern expects the same order, with the value at index 0.
            .Assert("フォーマット", "DalrorioUnitTest001.レポート1.テキスト1")
        End With
    End Sub
End Class
#End Region
#Region "11-12-02-04_標題"
Partial Public Class ユニットテスト
    <Test(T.レポート_コントロール_標題)>
    Public Sub _11_12_02_04_標題()
        With Me.Asserter(New レポート_コントロール_標題(App基準()))
            ' The expected caption is compared with = against the label's caption, so it must
            ' match exactly, not as a pattern.
            .Assert("リボン非表示共通処理", "DalrorioUnitTest001.レポート1.ラベル0")
        End With
    End Sub
End Class
#End Region
#Region "11-12-02-05_ソース"
Partial Public Class ユニットテスト
#Region "11-12-02-05-01_完全一致"
    <Test(T.レポート_コントロール_ソース)>
    Public Sub _11_12_02_05_01_完全一致()
        With Me.Asserter(New レポート_コントロール_ソース(App基準()))
            ' Exact-match case: passes only if the control source equals the expected text.
            .Assert("フォーム1", "DalrorioUnitTest001.レポート1.テキスト0")
        End With
    End Sub
#End Region
#Region "11-12-02-05-02_あいまい検索"
    <Test(T.レポート_コントロール_ソース_Like)>
    Public Sub _11_12_02_05_02_あいまい検索()
        With Me.Asserter(New レポート_コントロール_ソース_Like(App基準()))
            ' In VB Like, * matches any run of characters while _ is an ordinary character, so
            ' this passes for any control source that ends in "_0".
            .Assert("*_0", "DalrorioUnitTest001.レポート1.テキスト0")
        End With
    End Sub
#End Region
End Class
#End Region
#Region "11-12-02-06_フォントサイズ"
Partial Public Class ユニットテスト
    <Test(T.レポート_コントロール_フォントサイズ)>
    Public Sub _11_12_02_06_フォントサイズ()
        With Me.Asserter(New レポート_コントロール_フォントサイズ(App基準()))
            ' The font size is given as a number and compared by value with the control's
            ' fontsize.
            .Assert(8, "DalrorioUnitTest001.レポート1.テキスト1")
        End With
    End Sub
End Class
#End Region
#Region "11-12-02-07_フォント名"
Partial Public Class ユニットテスト
    <Test(T.レポート_コントロール_フォント名)>
    Public Sub _11_12_02_07_フォント名()
        With Me.Asserter(New レポート_コントロール_フォント名(App基準()))
            ' The font name is compared as a plain string, so the full-width characters must match
            ' the stored name exactly.
            .Assert("ＭＳ Ｐゴシック", "DalrorioUnitTest001.レポート1.テキスト2")
        End With
    End Sub
End Class
#End Region
#End Region
#Region "11-12-03_印刷"
#Region "11-12-03-01_印刷設定"
#Region "11-12-03-01-01_サイズ"
Partial Public Class ユニットテスト
    <Test(T.レポート_印刷_サイズ)>
    Public Sub _11_12_03_01_01_サイズ()
        With Me.Asserter(New レポート_印刷_サイズ(App基準()))
            ' Two expected values, width then height; both must match for the check to pass.
            .Assert(222, 555, "DalrorioUnitTest001.レポート5")
        End With
    End Sub
End Class
#End Region
#Region "11-12-03-01-02_印刷方向"
Partial Public Class ユニットテスト
    <Test(T.レポート_印刷_印刷方向)>
    Public Sub _11_12_03_01_02_印刷方向()
        With Me.Asserter(New レポート_印刷_印刷方向(App基準()))
            ' Takes an AcPrintItemLayout value, and the target is the report alone, not a control,
            ' so the checker's pattern has only two arguments.
            .Assert(Access.AcPrintItemLayout.acPRVerticalColumnLayout, "DalrorioUnitTest001.レポート5")
        End With
    End Sub
End Class
#End Region
#Region "11-12-03-01-03_行間隔　列間隔"
Partial Public Class ユニットテスト
    <Test(T.レポート_印刷_行列間隔)>
    Public Sub _11_12_03_01_03_行間隔_列間隔()
        With Me.Asserter(New レポート_印刷_行列間隔(App基準()))
            ' Row spacing comes first, then column spacing, matching indexes 0 and 1 in the
            ' checker.
            .Assert(7, 8, "DalrorioUnitTest001.レポート5")
        End With
    End Sub
End Class
#End Region
#End Region
#End Region
#End Region

Partial Public Class ユニットテスト
#Region "テスト対象を生成"
#End Region
End Class

#Region "Localプロパティ"
Partial Public Class ユニットテスト
#Region "オブジェクト操作のサブクラスオブジェクト"
    ''' <summary>
    ''' Casts the shared operation object to the Access-specific type; the cast throws if App構造
    ''' holds a different kind of operation object.
    ''' </summary>
    Private ReadOnly Property App操作() As Dalrorio.Access操作
        Get
            Return CType(Dalrorio.App構造.App操作, Dalrorio.Access操作)
        End Get
    End Property
#End Region
#Region "変数定義"
#End Region
End Class
#End Region

End Namespace

#End If
#End Region

Namespace Access基準

    ''' <summary>
    ''' Checks the format property of one control on one report.
    ''' </summary>
    Public Class レポート_コントロール_書式
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            ' The ID string is the checker's kind; every class below sets its own class name here.
            m_Office基準ID = "レポート_コントロール_書式"
            ' Gives the order that 判定 and 判定検査 use when indexing the split arguments: 0 is the
            ' expected value, 1 the control name, 2 the report name.
            m_ArgmentsPattern判定 = "ByVal 書式 As String, ByVal コントロール名 As String, ByVal レポート名 As String"
            ' Left empty because this checker has no setup or remove step of its own.
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        ''' <summary>
        ''' Returns True only when the control's format equals the expected text; any failure on the
        ''' way returns False instead of raising.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Access only lists open reports in Reports, so the report must be opened first,
                ' hidden and in preview, or the lookup that follows would throw and the check
                ' would fail.
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Both sides are late-bound, and the result of = is turned into the Boolean
                ' return; a report or control name that doesn't exist throws and ends in the
                ' Catch.
                Return App.Reports(引数(2)).Controls(引数(1)).format = 引数(0)
            Catch ex As Exception
                ' Parse errors, a missing report and a missing control all end here as a plain
                ' failure; no reason is kept.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Does the same lookup as 判定 but returns text for display: the actual format value, or the
        ''' exception message if the lookup failed.
        ''' </summary>
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' CStr turns the late-bound property value into text before it is combined with
                ' the original argument string by Get判定検査.
                Return Get判定検査(Argments, CStr(App.Reports(引数(2)).Controls(引数(1)).format))
            Catch ex As Exception
                ' The exception text takes the place of the actual value, so the output still
                ' shows which step went wrong.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Reads the application from this checker's own Office構造, not from the shared App構造 used
        ''' to open the report; both must refer to the same Access session for the read to find the
        ''' open report.
        ''' </summary>
        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        ''' <summary>
        ''' Private so callers cannot reach the shared operation object through this checker; it is
        ''' read again on every use, not cached.
        ''' </summary>
        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same flow as the format checker, but it compares the control's caption.
    ''' </summary>
    Public Class レポート_コントロール_標題
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_コントロール_標題"
            m_ArgmentsPattern判定 = "ByVal 標題 As String, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Exact equality on caption; an empty expected caption passes only for a control
                ' whose caption is also empty.
                Return App.Reports(引数(2)).Controls(引数(1)).caption = 引数(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                Return Get判定検査(Argments, CStr(App.Reports(引数(2)).Controls(引数(1)).caption))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Compares a control's control source by exact equality.
    ''' </summary>
    Public Class レポート_コントロール_ソース
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_コントロール_ソース"
            m_ArgmentsPattern判定 = "ByVal ソース As String, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' A control source that is an expression or field name must be written exactly the
                ' same, including any leading equals sign.
                Return App.Reports(引数(2)).Controls(引数(1)).controlsource = 引数(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                Return Get判定検査(Argments, CStr(App.Reports(引数(2)).Controls(引数(1)).controlsource))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same lookup as the exact control-source checker, but it matches by VB Like pattern instead
    ''' of equality.
    ''' </summary>
    Public Class レポート_コントロール_ソース_Like
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_コントロール_ソース_Like"
            m_ArgmentsPattern判定 = "ByVal ソース As String, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Like returns a Boolean, and CBool makes the conversion explicit. With "*_0", a
                ' source of "金額_0" passes and "金額_01" fails, because the pattern must match the
                ' whole string.
                Return CBool(App.Reports(引数(2)).Controls(引数(1)).controlsource Like 引数(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' 判定検査 shows the raw control source, not the pattern result, so a maintainer can
                ' see why the pattern did not match.
                Return Get判定検査(Argments, CStr(App.Reports(引数(2)).Controls(引数(1)).controlsource))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Compares a control's font size; the pattern declares the expected value as Long.
    ''' </summary>
    Public Class レポート_コントロール_フォントサイズ
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_コントロール_フォントサイズ"
            m_ArgmentsPattern判定 = "ByVal フォントサイズ As Long, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Numeric comparison by late binding: an expected 8 against a fontsize of 8 gives
                ' True, and 9 gives False.
                Return App.Reports(引数(2)).Controls(引数(1)).fontsize = 引数(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                Return Get判定検査(Argments, CStr(App.Reports(引数(2)).Controls(引数(1)).fontsize))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Compares a control's font name as text.
    ''' </summary>
    Public Class レポート_コントロール_フォント名
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_コントロール_フォント名"
            m_ArgmentsPattern判定 = "ByVal フォント名 As String, ByVal コントロール名 As String, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' String equality here uses the project's compare setting, so a case difference in
                ' a Latin font name may or may not pass; full-width and half-width characters
                ' always count as different.
                Return App.Reports(引数(2)).Controls(引数(1)).fontname = 引数(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                Return Get判定検査(Argments, CStr(App.Reports(引数(2)).Controls(引数(1)).fontname))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the item size on the report's Printer object, not on a control, so its pattern has
    ''' width, height and report name.
    ''' </summary>
    Public Class レポート_印刷_サイズ
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_印刷_サイズ"
            m_ArgmentsPattern判定 = "ByVal 幅 As Integer, ByVal 高さ As Integer, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' And is not short-circuit here, so both Printer reads always run. For expected
                ' 222 and 555, a report set to 222 wide and 500 high gives True And False, which
                ' is False.
                Return CBool((App.Reports(引数(2)).Printer.ItemSizeWidth = 引数(0)) And (App.Reports(引数(2)).Printer.ItemSizeHeight = 引数(1)))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Builds two lines, "幅：" plus width and "高さ：" plus height, joined by CRLF, so that
                ' both values show even when only one of them is wrong.
                Dim 結果 As String = "幅：" & CStr(App.Reports(引数(2)).Printer.ItemSizeWidth) & vbCrLf & "高さ：" & CStr(App.Reports(引数(2)).Printer.ItemSizeHeight)
                Return Get判定検査(Argments, 結果)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the report printer's item layout against an AcPrintItemLayout value.
    ''' </summary>
    Public Class レポート_印刷_印刷方向
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_印刷_印刷方向"
            ' Only two arguments here, so the report name is at index 1, not 2; the opening and
            ' lookup lines below index it to match.
            m_ArgmentsPattern判定 = "ByVal 印刷方向 As Access.AcPrintItemLayout, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Index 1 is the report name in this class; copying the index 2 used by the other
                ' classes would go out of range and end in the Catch.
                Me.Access操作.レポートを開く(CStr(引数(1)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' The enum property is compared with the parsed argument by late binding, so the
                ' expected layout must parse to the same numeric value.
                Return App.Reports(引数(1)).Printer.ItemLayout = 引数(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(1)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' CStr of the enum value gives its number rather than its member name, so the
                ' output shows the layout as a number.
                Return Get判定検査(Argments, CStr(App.Reports(引数(1)).Printer.ItemLayout))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the row and column spacing on the report's Printer object, both together.
    ''' </summary>
    Public Class レポート_印刷_行列間隔
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_印刷_行列間隔"
            m_ArgmentsPattern判定 = "ByVal 行 As Integer, ByVal 列 As Integer, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Both spacings must match. For expected 7 and 8, a report with row spacing 7 and
                ' column spacing 0 gives False.
                Return CBool((App.Reports(引数(2)).Printer.RowSpacing = 引数(0)) And (App.Reports(引数(2)).Printer.ColumnSpacing = 引数(1)))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim 引数 As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Me.Access操作.レポートを開く(CStr(引数(2)), Access.AcWindowMode.acHidden, Access.AcView.acViewPreview)
                ' Row spacing goes on the first line and column spacing is added on the second
                ' line below, in the same order as the arguments.
                Dim 結果 As String = "行間隔：" & CStr(App.Reports(引数(2)).Printer.RowSpacing) & vbCrLf
                結果 = 結果 & "列間隔：" & CStr(App.Reports(引数(2)).Printer.ColumnSpacing)
                Return Get判定検査(Argments, 結果)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Access.Application
            Get
                Return CType(m_Office構造.App, Access.Application)
            End Get
        End Property

        Private ReadOnly Property Access操作() As Access操作
            Get
                ' Same cast as in every checker: opening reports depends on the shared App構造
                ' holding an Access操作, and a different type throws, which lands in the caller's
                ' Catch.
                Return CType(Dalrorio.App構造.App操作, Access操作)
            End Get
        End Property
    End Class

End Namespace
