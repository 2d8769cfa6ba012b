' Each class here is one Excel check: it reads a single property of a chart sheet, table, shape,
' page setup or sheet tab in the running Excel instance and compares it with an expected value.
' The classes all follow one pattern. The constructor registers an ID and a parameter pattern. 判定
' parses the argument string against that pattern with CommonCode.GetArgments and returns the
' comparison. 判定検査 reads the same property and hands the actual value, or the exception text, to
' Get判定検査. Each class reaches Excel through its own App property, which casts the application
' object held by the shared Office構造.
Imports Excel = Microsoft.Office.Interop.Excel

Namespace Excel基準
''' <summary>
''' Checks the chart type of a chart sheet; args(0) is the expected type and args(1) the chart
''' number, in the order the pattern string declares them.
''' </summary>
Public Class グラフシート_種類 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフシート_種類"
        ' GetArgments reads this pattern, so the position of each parameter here fixes its index
        ' in args; reordering the parameters means changing every args(n) in both methods below.
        m_ArgmentsPattern判定 = "ByVal 種類 As Excel.XlChartType, Optional ByVal グラフ番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Charts(n) is 1-based, so a chart number of 0, one above the chart-sheet count, or
            ' text Integer.Parse cannot read all throw, and the Catch turns that into False. The
            ' chart comes back as Object, so the comparison with the ArrayList element is
            ' late-bound and its conversion depends on the element's runtime type.
            Return (App.Charts(Integer.Parse(CStr(args(1)))).ChartType = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Repeats the lookup done by 判定 but returns a report string instead of a Boolean, passing the
    ''' original argument text plus the actual value so a mismatch can be diagnosed.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' CStr of the enum value yields its numeric text rather than the constant name, so the
            ' report shows a number for the chart type.
            Return Get判定検査(Argments, CStr(App.Charts(Integer.Parse(CStr(args(1)))).ChartType))
        Catch ex As Exception
            ' On failure the exception message takes the place of the value, so the report still
            ' names the cause, such as an out-of-range chart number.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The cast is repeated on every access rather than cached, so it reflects whatever application
    ''' m_Office構造 holds at the time of the call.
    ''' </summary>
    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Matches the chart title text with the VB Like operator, so args(0) may hold wildcards such as *
''' and ?; for example "Sales*" matches a title "Sales by month".
''' </summary>
Public Class グラフシート_タイトル_Like : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフシート_タイトル_Like"
        m_ArgmentsPattern判定 = "ByVal タイトル As String, Optional ByVal グラフ番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The title is the left operand and args(0) the pattern, so wildcard characters inside
            ' the actual title are taken literally while those in the argument match.
            Return CBool(App.Charts(Integer.Parse(CStr(args(1)))).ChartTitle.Characters.Text Like args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The report shows the raw title text, which lets a failing pattern be compared
            ' against what Excel actually holds.
            Return Get判定検査(Argments, CStr(App.Charts(Integer.Parse(CStr(args(1)))).ChartTitle.Characters.Text))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Compares the chart sheet's Name, its tab text, for an exact match; unlike the title check, no
''' wildcards apply.
''' </summary>
Public Class グラフシート_名前 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフシート_名前"
        m_ArgmentsPattern判定 = "ByVal 名前 As String, Optional ByVal グラフ番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return (App.Charts(Integer.Parse(CStr(args(1)))).Name = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Charts(Integer.Parse(CStr(args(1)))).Name))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Checks the formula of one data series; here the chart number is the third argument and the
''' series number the second, so args(2) picks the chart and args(1) the series.
''' </summary>
Public Class グラフシート_数式 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "グラフシート_数式"
        m_ArgmentsPattern判定 = "ByVal 数式 As String, Optional ByVal 系列番号 As Integer = 1, Optional ByVal グラフ番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Formula is the series definition as text, a =SERIES(...) string with sheet
            ' references, and must equal args(0) character for character.
            Return (App.Charts(Integer.Parse(CStr(args(2)))).SeriesCollection(Integer.Parse(CStr(args(1)))).Formula = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Charts(Integer.Parse(CStr(args(2)))).SeriesCollection(Integer.Parse(CStr(args(1)))).Formula))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Checks the address of a table's data body, which excludes the header row; args(2) selects the
''' worksheet and args(1) the table on it.
''' </summary>
Public Class テーブル_データ範囲 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "テーブル_データ範囲"
        m_ArgmentsPattern判定 = "ByVal データ範囲 As String, Optional ByVal テーブル番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' address is called with no arguments, so it returns absolute A1 notation: a table
            ' with headers in row 1 and data in A2:C10 yields $A$2:$C$10, and an expected value of
            ' A2:C10 fails. A table with no data rows has no data body, so the call throws and
            ' gives False. Worksheets(n) returns Object, so these lower-case members are bound at
            ' run time and a misspelling would also only surface as False.
            Return (App.Worksheets(Integer.Parse(CStr(args(2)))).ListObjects(Integer.Parse(CStr(args(1)))).databodyrange.address = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(args(2)))).ListObjects(Integer.Parse(CStr(args(1)))).databodyrange.address))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Matches the table's style name with Like; namelocal is the name in the Excel user-interface
''' language, so the expected text depends on the installed language.
''' </summary>
Public Class テーブル_スタイル_名前 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "テーブル_スタイル_名前"
        m_ArgmentsPattern判定 = "ByVal スタイル名 As String, Optional ByVal テーブル番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return CBool(App.Worksheets(Integer.Parse(CStr(args(2)))).ListObjects(Integer.Parse(CStr(args(1)))).TableStyle.namelocal Like args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(args(2)))).ListObjects(Integer.Parse(CStr(args(1)))).TableStyle.namelocal))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Counts the members of a grouped shape; args(2) is the worksheet, args(1) the shape index on it
''' and args(0) the expected count.
''' </summary>
Public Class 図形_GroupItem数 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形_GroupItem数"
        m_ArgmentsPattern判定 = "ByVal GroupItem数 As Integer, Optional ByVal 図番号 As Integer = 1, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' GroupItems is valid only for a group shape, so pointing 図番号 at an ungrouped shape
            ' throws and returns False rather than a count of one. For a group built from three
            ' rectangles, Count is 3.
            Return (App.Worksheets(Integer.Parse(CStr(args(2)))).Shapes(Integer.Parse(CStr(args(1)))).GroupItems.Count = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(args(2)))).Shapes(Integer.Parse(CStr(args(1)))).GroupItems.Count))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Counts the shapes on one worksheet, where an embedded chart, a picture or a whole group each
''' counts as one entry; args(1) is the sheet and args(0) the expected total.
''' </summary>
Public Class 図形_数 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "図形_数"
        m_ArgmentsPattern判定 = "ByVal 数 As Integer, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Count is compared with the ArrayList element by late binding, so a text element such
            ' as "3" is converted to a number for the comparison.
            Return (App.Worksheets(Integer.Parse(CStr(args(1)))).Shapes.Count = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(args(1)))).Shapes.Count))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Checks the print area set in a worksheet's page setup against args(0); args(1) selects the
''' sheet.
''' </summary>
Public Class ページ設定_印刷範囲 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "ページ設定_印刷範囲"
        m_ArgmentsPattern判定 = "ByVal 範囲 As String, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' PrintArea comes back in absolute A1 form, for example $A$1:$F$40, so the expected
            ' text must carry the same dollar signs to match.
            Return (App.Worksheets(Integer.Parse(CStr(args(1)))).PageSetup.PrintArea = args(0))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.Worksheets(Integer.Parse(CStr(args(1)))).PageSetup.PrintArea))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class

''' <summary>
''' Checks a worksheet's tab colour. Unlike the other classes, the sheet is chosen by name and
''' neither argument is optional, so args(0) is the name and args(1) the expected colour index.
''' </summary>
Public Class シート_色 : Inherits Office基準
    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "シート_色"
        m_ArgmentsPattern判定 = "ByVal 名前 As String, ByVal 色 As Excel.XlColorIndex"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' args(0) is passed as Object, so Worksheets looks the sheet up by name when it holds
            ' text, and an unknown name throws and gives False. A tab with no colour reports
            ' xlColorIndexNone, so that constant is what to expect for an uncoloured tab.
            Return (App.Worksheets(args(0)).Tab.ColorIndex = args(1))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' CStr renders the colour index as its number, not as a constant name.
            Return Get判定検査(Argments, CStr(App.Worksheets(args(0)).Tab.ColorIndex))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Excel.Application
        Get
            Return CType(m_Office構造.App, Excel.Application)
        End Get
    End Property
End Class
End Namespace
