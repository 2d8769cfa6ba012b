' These classes each check one property of a running Excel application, or one attribute in an XML
' file, against an expected value given as an argument string. Each constructor stores an
' identifier and an argument pattern. 判定 splits the string with CommonCode.GetArgments against
' that pattern, reads the live value and returns the comparison, turning any exception into False.
' 判定検査 reads the same value and passes it, or the exception message, to Get判定検査, so a report shows
' what was actually found. Enum and Boolean values are compared with =, and text is compared with
' Like, so wildcard patterns apply to titles and XML values.
Namespace Excel基準

    ''' <summary>
    ''' Checks the view mode of Excel's active window against an XlWindowView value.
    ''' </summary>
    Public Class ウィンドウ_ビュー
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ウィンドウ_ビュー"
            ' GetArgments splits Argments by this one-parameter pattern, so item 0 of the result
            ' holds the expected view.
            m_ArgmentsPattern判定 = "ByVal ビュー As  Excel.XlWindowView"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The ArrayList item is an Object, so the comparison is late-bound; if no window
                ' is active, ActiveWindow is Nothing, reading View throws, and the catch returns
                ' False.
                Return App.ActiveWindow.View = as_Arg.Item(0)
            Catch ex As Exception
                ' An error and a real mismatch both come back as False here; only 判定検査 exposes the
                ' exception message that tells them apart.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' ToString gives the enum member name rather than its number, which keeps the
                ' report readable.
                Return Get判定検査(Argments, App.ActiveWindow.View.ToString())
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' The application object is read from the shared structure given to the base constructor
        ''' on every access and is never cached here.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Checks whether a chart's series are plotted by rows or by columns (XlRowCol).
    ''' </summary>
    Public Class グラフ_データプロット方法
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "グラフ_データプロット方法"
            ' Because both numbers are optional with default 1, a call with only the expected
            ' value checks the first chart on the first worksheet.
            m_ArgmentsPattern判定 = "ByVal データプロット方法 As Excel.XlRowCol, Optional ByVal グラフ番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Arguments follow the pattern order: item 0 is the expected value, item 1 the
                ' chart number and item 2 the sheet number. Both numbers go through Integer.Parse,
                ' so the chart is taken by position, not by name.
                Return App.Worksheets(Integer.Parse(as_Arg.Item(2))).ChartObjects(Integer.Parse(as_Arg.Item(1))).Chart.PlotBy = as_Arg.Item(0)
            Catch ex As Exception
                ' A sheet or chart number that is out of range, or that fails Integer.Parse, ends
                ' here as False.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(as_Arg.Item(2))).ChartObjects(Integer.Parse(as_Arg.Item(1))).Chart.PlotBy)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function


        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Reads one attribute from an XML file and matches it against a Like pattern, instead of
    ''' reading Excel state.
    ''' </summary>
    Public Class Xml判定_Like
        Inherits Office基準

        '      属性値要素値の判定条件を設定する（Like）

        Public Sub New(ByVal Office構造 As Excel構造)
            MyBase.New(Office構造)
            m_Office基準ID = "Xml判定_Like"
            ' The four arguments are, in order, the file, an XPath expression, the attribute name
            ' and the pattern that the value must match.
            m_ArgmentsPattern判定 = "ByVal XmlFile As String, ByVal XPath As String, ByVal Name As String, ByVal Value As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
            ' Only this class in the namespace sets this base flag; the other classes leave it at
            ' its base value.
            m_Xml判定かどうか = True
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The first three arguments go to the inherited helper that reads the attribute;
                ' item 3 is kept back as the pattern.
                Dim wk_val As String = Xml判定_GetAttributeValue(as_Arg.Item(0), as_Arg.Item(1), as_Arg.Item(2))
                ' Like treats * as any run of characters, ? as one character, # as one digit and
                ' [..] as a character list, so a value "abc" matches "ab*"; whether case matters
                ' follows the Option Compare setting.
                Return wk_val Like as_Arg.Item(3)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim wk_val As String = Xml判定_GetAttributeValue(as_Arg.Item(0), as_Arg.Item(1), as_Arg.Item(2))
                ' The report shows the raw attribute value, not the result of the match, so a
                ' failing pattern can be compared with it.
                Return Get判定検査(Argments, wk_val)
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
    ''' Checks whether the Excel application window is visible.
    ''' </summary>
    Public Class ExcelVisible
        Inherits Office基準

        '      Visible プロパティの値を返します。

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ExcelVisible"
            m_ArgmentsPattern判定 = "ByVal あり As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Item 0 is compared with App.Visible through late binding; for example, an
                ' argument "True" matches a visible application.
                Return App.Visible = as_Arg.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The parsed arguments are not used here; if parsing throws, the catch reports its
                ' message instead of the visibility.
                Return Get判定検査(Argments, App.Visible)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property


    End Class

    ''' <summary>
    ''' Matches the title of the primary category axis (the X axis) of a chart against a Like
    ''' pattern.
    ''' </summary>
    Public Class グラフ_X軸タイトル_Like
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "グラフ_X軸タイトル_Like"
            m_ArgmentsPattern判定 = "ByVal タイトル As String, Optional ByVal グラフ番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' If the axis has no title, reading AxisTitle raises an error, so a chart without
                ' an X-axis title gives False, not a failed match.
                Return App.Worksheets(Integer.Parse(as_Arg.Item(2))).ChartObjects(Integer.Parse(as_Arg.Item(1))).Chart.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text Like as_Arg.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The same axis path as 判定 is used, so the report shows exactly the text that the
                ' pattern was matched against.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(as_Arg.Item(2))).ChartObjects(Integer.Parse(as_Arg.Item(1))).Chart.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Matches the title of the primary value axis (the Y axis) against a Like pattern, with the
    ''' same chart and sheet lookup as the X-axis check.
    ''' </summary>
    Public Class グラフ_Y軸タイトル_Like
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "グラフ_Y軸タイトル_Like"
            m_ArgmentsPattern判定 = "ByVal タイトル As String, Optional ByVal グラフ番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The only change from the X-axis check is xlValue in place of xlCategory; a
                ' missing title again ends in the catch as False.
                Return App.Worksheets(Integer.Parse(as_Arg.Item(2))).ChartObjects(Integer.Parse(as_Arg.Item(1))).Chart.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text Like as_Arg.Item(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim as_Arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' When the title cannot be read, the catch reports the exception message in place
                ' of the title text.
                Return Get判定検査(Argments, App.Worksheets(Integer.Parse(as_Arg.Item(2))).ChartObjects(Integer.Parse(as_Arg.Item(1))).Chart.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary).AxisTitle.Characters.Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property


    End Class

End Namespace
