' Stand-in for Office (no Office on these machines): Excel (Microsoft.Office.Interop.Excel).
' Plain objects: workbooks and worksheets keep their cells (value, formula, number format) in memory;
' nothing is calculated or rendered and no .xlsx is read or written (SaveCopyAs copies the opened file, SaveAs makes an empty one).
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property AddIns As New AddIns
        Public ReadOnly Property Dialogs As New Dialogs
        Friend m_Active As Workbook
        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return m_Active
            End Get
        End Property
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property
        Public ReadOnly Property Charts As Sheets
            Get
                Return ActiveWorkbook.Charts
            End Get
        End Property
        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveWorkbook.ActiveSheet
            End Get
        End Property
        Public ReadOnly Property ActiveWindow As Window
            Get
                Return ActiveWorkbook.Window
            End Get
        End Property
        Public ReadOnly Property Selection As Object
            Get
                Return ActiveWindow.RangeSelection
            End Get
        End Property
        Public ReadOnly Property Rows As Range
            Get
                Return ActiveWorkbook.m_ActiveSheet.Rows
            End Get
        End Property
        Public Function CentimetersToPoints(Centimeters As Double) As Double
            Return Centimeters * 72 / 2.54
        End Function
        ''' <summary>
        ''' Quit here only closes the workbooks, none of them saved, and the Application object
        ''' stays usable, whereas Excel exits.
        ''' </summary>
        Public Sub Quit()
            For Each b In Workbooks.List.ToArray()
                b.Close()
            Next
        End Sub
    End Class

    Public Class Workbooks
        Inherits Items(Of Workbook)
        Private ReadOnly App As Application
        Friend Sub New(app As Application)
            Me.App = app
        End Sub
        Public Overloads Function Add(Optional Template As Object = Nothing) As Workbook
            ' The name comes from Count, so closing a book and adding another can repeat a name,
            ' whereas Excel numbers new books from a running counter. Template is ignored.
            Return Activate(New Workbook(App, "Book" & (Count + 1), ""))
        End Function
        ''' <summary>
        ''' The file is neither read nor checked, so a missing file opens as an empty book with one
        ''' Sheet1, where Excel raises an error. UpdateLinks and ReadOnly are ignored.
        ''' </summary>
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing) As Workbook
            Dim f = IO.Path.GetFullPath(Filename)
            Return Activate(New Workbook(App, IO.Path.GetFileName(f), IO.Path.GetDirectoryName(f)))
        End Function
        Private Function Activate(b As Workbook) As Workbook
            List.Add(b)
            App.m_Active = b
            Return b
        End Function
        Friend Sub Remove(b As Workbook)
            List.Remove(b)
            If App.m_Active Is b Then App.m_Active = List.LastOrDefault()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly App As Application
        Public Property Name As String
        Public Property Path As String
        Public Property Saved As Boolean = True
        Public ReadOnly Property Worksheets As New Sheets
        Public ReadOnly Property Charts As New Sheets
        Public ReadOnly Property PublishObjects As New PublishObjects
        Friend ReadOnly Window As New Window
        Friend m_ActiveSheet As Worksheet
        Friend Sub New(app As Application, name As String, path As String)
            Me.App = app
            Me.Name = name
            Me.Path = path
            m_ActiveSheet = New Worksheet With {.Name = "Sheet1", .Parent = Worksheets}
            Worksheets.Add(m_ActiveSheet)
            Window.RangeSelection = m_ActiveSheet.Range("A1")
        End Sub
        Public ReadOnly Property FullName As String
            Get
                Return If(Path = "", Name, IO.Path.Combine(Path, Name))
            End Get
        End Property
        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property
        Public ReadOnly Property ActiveSheet As Object
            Get
                Return m_ActiveSheet
            End Get
        End Property
        Public Sub Save()
            Saved = True
        End Sub
        ''' <summary>Copies the workbook's file as it was opened (the stand-in writes no .xlsx of its own).</summary>
        Public Sub SaveCopyAs(Filename As Object)
            If IO.File.Exists(FullName) Then IO.File.Copy(FullName, CStr(Filename), True)
        End Sub
        ''' <summary>
        ''' SaveChanges and Filename are ignored, so nothing is saved on closing, whereas Excel
        ''' saves when SaveChanges is True.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            App.Workbooks.Remove(Me)
        End Sub
        Public Sub RemoveDocumentInformation(RemoveDocInfoType As XlRemoveDocInfoType)
        End Sub
        ''' <summary>The workbook takes the new name; its file is an empty one of that name (no .xlsx is written).</summary>
        Public Sub SaveAs(Filename As Object)
            Dim f = IO.Path.GetFullPath(CStr(Filename))
            If Not IO.File.Exists(f) Then IO.File.WriteAllBytes(f, {})
            Name = IO.Path.GetFileName(f) : Path = IO.Path.GetDirectoryName(f) : Saved = True
        End Sub
    End Class

    ''' <summary>Worksheets or chart sheets; Item returns Object as Excel's Sheets does.</summary>
    Public Class Sheets
        Inherits Items(Of Object)
    End Class

    Public Class Worksheet
        Public Property Name As String
        Public Property ProtectContents As Boolean
        Public Property ProtectDrawingObjects As Boolean
        Public Property ProtectScenarios As Boolean
        Friend Parent As Sheets
        Friend ReadOnly CellData As New Dictionary(Of Long, CellValue)
        ''' <summary>A copy with the same cells, put before or after the given sheet (of any open workbook).</summary>
        Public Sub Copy(Optional Before As Object = Nothing, Optional After As Object = Nothing)
            ' With Before and After both left out, target is Nothing and the next line throws,
            ' where Excel copies the sheet into a new workbook.
            Dim target = DirectCast(If(Before, After), Worksheet)
            Dim c As New Worksheet With {.Name = Name, .Parent = target.Parent}
            For Each kv In CellData
                c.CellData(kv.Key) = New CellValue With {.Value = kv.Value.Value, .Formula = kv.Value.Formula, .NumberFormat = kv.Value.NumberFormat}
            Next
            ' On each clash " (2)" is appended again, giving Sheet1 (2) (2), where Excel counts up
            ' to Sheet1 (3).
            While target.Parent.List.OfType(Of Worksheet).Any(Function(x) x.Name = c.Name)
                c.Name &= " (2)"
            End While
            target.Parent.List.Insert(target.Parent.List.IndexOf(target) + If(Before Is Nothing, 1, 0), c)
        End Sub
        Public Sub Delete()
            ' The last sheet can be removed, and the workbook's active sheet can stay the deleted
            ' one, while Excel refuses to delete the only visible sheet.
            Parent.List.Remove(Me)
        End Sub
        Friend Const MaxRows = 1048576, MaxColumns = 16384
        Friend Function Data(r As Integer, c As Integer) As CellValue
            Dim k = CLng(r) * 100000 + c
            If Not CellData.ContainsKey(k) Then CellData(k) = New CellValue
            Return CellData(k)
        End Function
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns)
            End Get
        End Property
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns) With {.Unit = "R"}
            End Get
        End Property
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, MaxRows, MaxColumns) With {.Unit = "C"}
            End Get
        End Property
        ''' <summary>Range("A1"), Range("A1:C3") or Range(cell1, cell2).</summary>
        Public Function Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Dim a = If(TypeOf Cell1 Is Range, DirectCast(Cell1, Range), Excel.Range.Parse(Me, CStr(Cell1)))
            If Cell2 Is Nothing Then Return a
            Dim b = If(TypeOf Cell2 Is Range, DirectCast(Cell2, Range), Excel.Range.Parse(Me, CStr(Cell2)))
            ' The range runs from Cell1's top-left to Cell2's bottom-right, so a Cell2 above or
            ' left of Cell1 gives an inverted range, while Excel takes the rectangle spanning
            ' both.
            Return New Range(Me, a.Row, a.Column, b.LastRow, b.LastColumn)
        End Function
    End Class
    Friend Class CellValue
        Friend Value As Object
        Friend Formula As String
        Friend NumberFormat As String = "General"
    End Class

    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Friend ReadOnly LastRow As Integer, LastColumn As Integer
        ''' <summary>"R" for a Rows range, "C" for a Columns range: Count and Item then go by row or column.</summary>
        Friend Unit As String = ""
        Friend Sub New(sheet As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.Sheet = sheet
            Row = r1 : Column = c1 : LastRow = r2 : LastColumn = c2
        End Sub
        Friend Shared Function Parse(sheet As Worksheet, address As String) As Range
            Dim parts = address.Replace("$", "").ToUpperInvariant().Split(":"c)
            Dim p1 = Cell(parts(0)), p2 = Cell(parts(parts.Length - 1))
            Return New Range(sheet, If(p1.Item1 = 0, 1, p1.Item1), If(p1.Item2 = 0, 1, p1.Item2),
                             If(p2.Item1 = 0, Worksheet.MaxRows, p2.Item1), If(p2.Item2 = 0, Worksheet.MaxColumns, p2.Item2))
        End Function
        Private Shared Function Cell(a As String) As Tuple(Of Integer, Integer)
            Dim c = 0, i = 0
            While i < a.Length AndAlso Char.IsLetter(a(i))
                c = c * 26 + AscW(a(i)) - 64
                i += 1
            End While
            Return Tuple.Create(If(i < a.Length, CInt(a.Substring(i)), 0), c)
        End Function
        Private Shared Function ColumnName(c As Integer) As String
            Dim s = ""
            While c > 0
                s = ChrW(65 + (c - 1) Mod 26) & s
                c = (c - 1) \ 26
            End While
            Return s
        End Function
        ''' <summary>Cells(row, column) relative to this range; setting it sets that cell's value.</summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If ColumnIndex Is Nothing AndAlso Unit <> "" Then
                    Dim a = If(IsNumeric(RowIndex), CStr(RowIndex) & ":" & CStr(RowIndex), CStr(RowIndex))
                    If Unit = "C" AndAlso IsNumeric(RowIndex) Then a = ColumnName(CInt(RowIndex)) & ":" & ColumnName(CInt(RowIndex))
                    Return Parse(Sheet, If(a.Contains(":"), a, a & ":" & a))
                End If
                If ColumnIndex Is Nothing Then
                    Dim n = CInt(RowIndex) - 1, w = LastColumn - Column + 1
                    Return New Range(Sheet, Row + n \ w, Column + n Mod w, Row + n \ w, Column + n Mod w)
                End If
                Dim r = Row + CInt(RowIndex) - 1, c = Column + CInt(ColumnIndex) - 1
                Return New Range(Sheet, r, c, r, c)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property
        Public ReadOnly Property Count As Integer
            Get
                If Unit = "R" Then Return LastRow - Row + 1
                If Unit = "C" Then Return LastColumn - Column + 1
                ' The count is capped at Integer.MaxValue, so Cells.Count of a whole sheet gives
                ' 2147483647 here, where Excel raises an overflow error.
                Return CInt(Math.Min(Integer.MaxValue, CLng(LastRow - Row + 1) * (LastColumn - Column + 1)))
            End Get
        End Property
        ''' <summary>
        ''' RowAbsolute and ColumnAbsolute are ignored, so the address is always absolute, and a
        ''' whole column comes out as $A$1:$A$1048576 rather than Excel's $A:$A.
        ''' </summary>
        Public ReadOnly Property Address(Optional RowAbsolute As Object = Nothing, Optional ColumnAbsolute As Object = Nothing) As String
            Get
                Dim a = "$" & ColumnName(Column) & "$" & Row
                If LastRow <> Row OrElse LastColumn <> Column Then a &= ":$" & ColumnName(LastColumn) & "$" & LastRow
                Return a
            End Get
        End Property
        Private ReadOnly Property First As CellValue
            Get
                Return Sheet.Data(Row, Column)
            End Get
        End Property
        Private Sub ForEachCell(action As Action(Of CellValue))
            For r = Row To LastRow
                For c = Column To LastColumn
                    action(Sheet.Data(r, c))
                Next
            Next
        End Sub
        Public Property Value As Object
            Get
                ' Only the first cell's value is returned, even for a multi-cell range, where
                ' Excel returns a two-dimensional array.
                Return First.Value
            End Get
            Set(v As Object)
                ForEachCell(Sub(d)
                                d.Value = v
                                d.Formula = Nothing
                            End Sub)
            End Set
        End Property
        Public Property Formula As Object
            Get
                Return If(First.Formula, If(First.Value Is Nothing, "", CStr(First.Value)))
            End Get
            Set(v As Object)
                ' Nothing is calculated, so Value keeps what it held, where Excel shows the
                ' formula's result.
                ForEachCell(Sub(d) d.Formula = CStr(v))
            End Set
        End Property
        Public Property NumberFormat As Object
            Get
                Return First.NumberFormat
            End Get
            Set(v As Object)
                ForEachCell(Sub(d) d.NumberFormat = CStr(v))
            End Set
        End Property
        Public ReadOnly Property Text As Object
            Get
                Dim v = First.Value
                If v Is Nothing Then Return ""
                If IsNumeric(v) AndAlso First.NumberFormat <> "General" Then Return Format(CDbl(v), First.NumberFormat)
                Return CStr(v)
            End Get
        End Property
        ''' <summary>The last filled cell from here in the direction, as Ctrl+arrow in Excel.</summary>
        Public ReadOnly Property [End](Direction As XlDirection) As Range
            Get
                Dim dr = 0, dc = 0
                Select Case Direction
                    Case XlDirection.xlUp : dr = -1
                    Case XlDirection.xlDown : dr = 1
                    Case XlDirection.xlToLeft : dc = -1
                    Case XlDirection.xlToRight : dc = 1
                End Select
                Dim filled = Function(rr As Integer, cc As Integer) Sheet.CellData.ContainsKey(CLng(rr) * 100000 + cc) AndAlso Sheet.Data(rr, cc).Value IsNot Nothing
                Dim r = Row, c = Column
                Dim startFilled = filled(r, c)
                Do
                    Dim nr = r + dr, nc = c + dc
                    If nr < 1 OrElse nc < 1 OrElse nr > Worksheet.MaxRows OrElse nc > Worksheet.MaxColumns Then Exit Do
                    ' From a filled cell, this stops at once when the neighbour is empty, so the
                    ' range stays put, where Excel jumps over the gap to the next filled cell.
                    If startFilled AndAlso Not filled(nr, nc) Then Exit Do
                    r = nr : c = nc
                    If Not startFilled AndAlso filled(r, c) Then Exit Do
                Loop
                Return New Range(Sheet, r, c, r, c)
            End Get
        End Property
        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, Column, Worksheet.MaxRows, LastColumn) With {.Unit = "C"}
            End Get
        End Property
        Public ReadOnly Property EntireRow As Range
            Get
                Return New Range(Sheet, Row, 1, LastRow, Worksheet.MaxColumns) With {.Unit = "R"}
            End Get
        End Property
        ''' <summary>Nothing to fit: the stand-in keeps no column widths or row heights.</summary>
        Public Function AutoFit() As Object
            Return True
        End Function
    End Class

    Public Class Window
        Public Property DisplayFormulas As Boolean
        Public Property RangeSelection As Range
        Public Property SplitColumn As Integer
        Public Property SplitRow As Integer
        Public Property View As XlWindowView = XlWindowView.xlNormalView
        Public Property Zoom As Object = 100
    End Class
    Public Class Style
        Public Property Name As String
    End Class
    Public Class AddIn
        Public Property Name As String
        Public Property Installed As Boolean
    End Class
    Public Class AddIns
        Inherits Items(Of AddIn)
    End Class
    Public Class Dialog
        Public Property Type As XlBuiltInDialog
    End Class
    Public Class Dialogs
        Private ReadOnly m As New Dictionary(Of Integer, Dialog)
        Default Public ReadOnly Property Item(Index As XlBuiltInDialog) As Dialog
            Get
                If Not m.ContainsKey(Index) Then m(Index) = New Dialog With {.Type = Index}
                Return m(Index)
            End Get
        End Property
    End Class
    Public Class PublishObject
        Public Property HtmlType As XlHtmlType
        Public Property Title As String = ""
    End Class
    Public Class PublishObjects
        Inherits Items(Of PublishObject)
    End Class

    Public Enum XlDirection
        xlDown = -4121
        xlToLeft = -4159
        xlToRight = -4161
        xlUp = -4162
    End Enum
    Public Enum XlAxisType
        xlCategory = 1
        xlValue = 2
        xlSeriesAxis = 3
    End Enum
    Public Enum XlAxisGroup
        xlPrimary = 1
        xlSecondary = 2
    End Enum
    Public Enum XlBuiltInDialog
        xlDialogPrint = 8
        xlDialogFormatLegend = 88
    End Enum
    Public Enum XlRemoveDocInfoType
        xlRDIDocumentProperties = 8
        xlRDIAll = 99
    End Enum
    Public Enum XlWindowView
        xlNormalView = 1
        xlPageBreakPreview = 2
        xlPageLayoutView = 3
    End Enum
    Public Enum XlHtmlType
        xlHtmlStatic = 0
        xlHtmlCalc = 1
        xlHtmlList = 2
        xlHtmlChart = 3
    End Enum
End Namespace
