' Stand-in for the .NET Framework's System.Windows.Forms.DataVisualization (the Chart control) for runs and
' tests under Mono only. Mono ships this assembly with every member unimplemented (ChartAreas.Add and
' Chart.BeginInit throw NotImplementedException), so no form with a chart can even be created there.
' Mono loads an assembly of the same name from the program folder before its own, so copying this
' System.Windows.Forms.DataVisualization.dll next to Dalrorio.exe (tests/IxleTia.Tests does) makes the charts
' work under Mono; on Windows the framework's own assembly is used (it is in the GAC) and this one is never
' loaded. It has only the types and members the program uses, with the framework's names and enum values,
' and draws plain column, line and point series with their axes and a legend.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        FastPoint
        Bubble
        Line
        Spline
        StepLine
        FastLine
        Bar
        StackedBar
        StackedBar100
        Column
        StackedColumn
        StackedColumn100
        Area
        SplineArea
        StackedArea
        StackedArea100
        Pie
        Doughnut
        Stock
        Candlestick
        Range
        SplineRange
        RangeBar
        RangeColumn
        Radar
        Polar
        ErrorBar
        BoxPlot
        Renko
        ThreeLineBreak
        Kagi
        PointAndFigure
        Funnel
        Pyramid
    End Enum

    Public Enum ChartDashStyle
        NotSet = 0
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum ChartImageFormat
        Jpeg = 0
        Png
        Bmp
        Tiff
        Gif
        Emf
        EmfDual
        EmfPlus
    End Enum

    ''' <summary>A named element of a chart (area, series, legend, title).</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
    End Class

    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As T
            Get
                Return Me.First(Function(x) x.Name = name)
            End Get
        End Property
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
        Public Overloads Function Add(ByVal name As String) As ChartArea
            Dim a As New ChartArea(name)
            Add(a)
            Return a
        End Function
    End Class

    ''' <summary>The chart repaints when its series change (each redraw of the program clears and adds them).</summary>
    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)
        Friend Chart As Chart
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Chart?.Invalidate()
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
            MyBase.InsertItem(index, item)
            Chart?.Invalidate()
        End Sub
        Public Overloads Function Add(ByVal name As String) As Series
            Dim s As New Series(name)
            Add(s)
            Return s
        End Function
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)
        Public Overloads Function Add(ByVal name As String) As Title
            Dim t As New Title With {.Name = name}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double
        Public Property LineDashStyle As ChartDashStyle
        Public Property LineWidth As Integer = 1
    End Class

    Public Class LabelStyle
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Black
    End Class

    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property LabelAutoFitMaxFontSize As Integer
        Public Property LineDashStyle As ChartDashStyle
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid With {.Enabled = False}
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public Property BackColor As Color = Color.White
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Font As Font = SystemFonts.DefaultFont
        Public Property ForeColor As Color = Color.Black
        Public Property Alignment As ContentAlignment = ContentAlignment.TopCenter
    End Class

    ''' <summary>The appearance shared by series and points.</summary>
    Public Class DataPointCustomProperties
        Inherits ChartNamedElement
        Public Property Color As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
    End Class

    Public Class DataPoint
        Inherits DataPointCustomProperties
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property AxisLabel As String = ""
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(ByVal xValue As Double, ByVal yValue As Double) As Integer
            Add(New DataPoint With {.XValue = xValue, .YValues = {yValue}})
            Return Count - 1
        End Function

        ''' <summary>A numeric X is the X value; any other X becomes the label of the point at its position.</summary>
        Public Function AddXY(ByVal xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint With {.YValues = yValue.Select(Function(y) If(y Is Nothing OrElse TypeOf y Is DBNull, 0, Convert.ToDouble(y))).ToArray}
            Dim d As Double
            If xValue IsNot Nothing AndAlso Double.TryParse(Convert.ToString(xValue, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
                p.XValue = d
            Else
                p.XValue = Count + 1
                p.AxisLabel = Convert.ToString(xValue)
            End If
            Add(p)
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits DataPointCustomProperties
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Public ReadOnly Property Points As New DataPointCollection
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class PrintingManager
        Private ReadOnly m_Chart As Chart
        Friend Sub New(ByVal chart As Chart)
            m_Chart = chart
        End Sub

        ''' <summary>Prints the chart as drawn, through a PrintDialog when asked.</summary>
        Public Sub Print(ByVal showPrintDialog As Boolean)
            Using doc As New Printing.PrintDocument
                AddHandler doc.PrintPage, Sub(s, e) m_Chart.Draw(e.Graphics, New Rectangle(e.MarginBounds.Location, e.MarginBounds.Size))
                If showPrintDialog Then
                    Using d As New PrintDialog With {.Document = doc}
                        If d.ShowDialog() <> DialogResult.OK Then Exit Sub
                    End Using
                End If
                doc.Print()
            End Using
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Legends As New LegendCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public ReadOnly Property Printing As PrintingManager
        Public Property DataSource As Object

        Public Sub New()
            Printing = New PrintingManager(Me)
            Series.Chart = Me
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Fills each series with a bound member from the DataSource (a DataTable or DataView) when it names one.</summary>
        Public Sub DataBind()
            Dim view = If(TryCast(DataSource, DataView), TryCast(DataSource, DataTable)?.DefaultView)
            If view Is Nothing Then Exit Sub
            For Each s In Series.Where(Function(x) x.YValueMembers <> "")
                s.Points.Clear()
                For Each r As DataRowView In view
                    s.Points.AddXY(If(s.XValueMember = "", Nothing, r(s.XValueMember)), r(s.YValueMembers))
                Next
            Next
        End Sub

        Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
            Using b = ToBitmap()
                b.Save(imageFileName, ImageFormat(format))
            End Using
        End Sub

        Public Sub SaveImage(ByVal imageStream As IO.Stream, ByVal format As ChartImageFormat)
            Using b = ToBitmap()
                b.Save(imageStream, ImageFormat(format))
            End Using
        End Sub

        Private Shared Function ImageFormat(ByVal f As ChartImageFormat) As Imaging.ImageFormat
            Select Case f
                Case ChartImageFormat.Jpeg : Return Imaging.ImageFormat.Jpeg
                Case ChartImageFormat.Bmp : Return Imaging.ImageFormat.Bmp
                Case ChartImageFormat.Gif : Return Imaging.ImageFormat.Gif
                Case ChartImageFormat.Tiff : Return Imaging.ImageFormat.Tiff
                Case Else : Return Imaging.ImageFormat.Png
            End Select
        End Function

        Private Function ToBitmap() As Bitmap
            Dim b As New Bitmap(Math.Max(Width, 300), Math.Max(Height, 200))
            Using g = Graphics.FromImage(b)
                Draw(g, New Rectangle(0, 0, b.Width, b.Height))
            End Using
            Return b
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        ''' <summary>Title on top, the legend on the right, the series of the first area over its axes.</summary>
        Friend Sub Draw(ByVal g As Graphics, ByVal r As Rectangle)
            g.Clear(BackColor)
            Dim top = r.Top + 4
            For Each t In Titles
                g.DrawString(t.Text, t.Font, New SolidBrush(t.ForeColor), r.Left + (r.Width - g.MeasureString(t.Text, t.Font).Width) / 2, top)
                top += CInt(t.Font.GetHeight(g)) + 4
            Next
            Dim palette = {Color.SteelBlue, Color.OrangeRed, Color.ForestGreen, Color.Goldenrod, Color.MediumPurple, Color.DeepPink}
            Dim shown = Series.Where(Function(s) s.Points.Count > 0).ToList
            Dim legendWidth = If(shown.Count = 0, 0, CInt(shown.Max(Function(s) g.MeasureString(s.Name, Font).Width)) + 30)
            Dim plot = New Rectangle(r.Left + 50, top + 4, Math.Max(r.Width - 60 - legendWidth, 10), Math.Max(r.Bottom - top - 30, 10))
            If ChartAreas.Count > 0 Then g.FillRectangle(New SolidBrush(ChartAreas(0).BackColor), plot)
            g.DrawRectangle(Pens.Gray, plot)
            If shown.Count = 0 Then Exit Sub
            Dim ax = If(ChartAreas.Count > 0, ChartAreas(0).AxisX, New Axis), ay = If(ChartAreas.Count > 0, ChartAreas(0).AxisY, New Axis)
            Dim xs = shown.SelectMany(Function(s) s.Points.Select(Function(p) p.XValue)).ToArray
            Dim ys = shown.SelectMany(Function(s) s.Points.Select(Function(p) p.YValues(0))).ToArray
            Dim xmin = If(Double.IsNaN(ax.Minimum), xs.Min, ax.Minimum), xmax = If(Double.IsNaN(ax.Maximum), xs.Max, ax.Maximum)
            Dim ymin = If(Double.IsNaN(ay.Minimum), Math.Min(0, ys.Min), ay.Minimum), ymax = If(Double.IsNaN(ay.Maximum), ys.Max, ay.Maximum)
            If xmax <= xmin Then xmax = xmin + 1
            If ymax <= ymin Then ymax = ymin + 1
            Dim X = Function(v As Double) CSng(plot.Left + (v - xmin) / (xmax - xmin) * plot.Width)
            Dim Y = Function(v As Double) CSng(plot.Bottom - (v - ymin) / (ymax - ymin) * plot.Height)
            g.DrawString(ymax.ToString("G4"), Font, Brushes.Black, r.Left + 2, plot.Top)
            g.DrawString(ymin.ToString("G4"), Font, Brushes.Black, r.Left + 2, plot.Bottom - 12)
            g.DrawString(xmin.ToString("G4"), Font, Brushes.Black, plot.Left, plot.Bottom + 2)
            g.DrawString(xmax.ToString("G4"), Font, Brushes.Black, plot.Right - 30, plot.Bottom + 2)
            Dim barWidth = CSng(plot.Width / Math.Max(xs.Distinct.Count, 1) / (shown.Count + 1))
            For i = 0 To shown.Count - 1
                Dim s = shown(i)
                Dim c = If(s.Color.IsEmpty OrElse s.Color.A = 0, If(s.BorderColor.IsEmpty, palette(i Mod palette.Length), s.BorderColor), s.Color)
                Dim pts = s.Points.Select(Function(p) New PointF(X(p.XValue), Y(p.YValues(0)))).ToArray
                Select Case s.ChartType
                    Case SeriesChartType.Column, SeriesChartType.Bar, SeriesChartType.StackedColumn
                        For Each p In pts
                            Dim h = Math.Max(Y(ymin) - p.Y, 0)
                            g.FillRectangle(New SolidBrush(c), p.X - barWidth * (shown.Count / 2.0F - i), p.Y, barWidth, h)
                        Next
                    Case SeriesChartType.Point, SeriesChartType.FastPoint
                        For Each p In pts
                            g.FillEllipse(New SolidBrush(c), p.X - 3, p.Y - 3, 6, 6)
                        Next
                    Case Else
                        If pts.Length > 1 Then g.DrawLines(New Pen(c, Math.Max(s.BorderWidth, 1)), pts)
                End Select
                g.FillRectangle(New SolidBrush(c), plot.Right + 8, plot.Top + i * 16 + 2, 10, 10)
                g.DrawString(s.Name, Font, Brushes.Black, plot.Right + 20, plot.Top + i * 16)
            Next
        End Sub
    End Class
End Namespace
