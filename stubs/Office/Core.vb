' Stand-in for Office (no Office on these machines): the shared office library (Microsoft.Office.Core)
' and the 1-based collection every stand-in collection builds on. Objects keep in memory what is set on them.
Namespace OfficeStandIn
    ''' <summary>1-based collection as Office's: Item(n) by position, Item("name") by the item's Name.</summary>
    Public Class Items(Of T)
        Implements IEnumerable
        Friend ReadOnly List As New List(Of T)
        Friend Base As Integer = 1
        Friend Sub New()
        End Sub
        Friend Sub New(items As IEnumerable(Of T))
            List.AddRange(items)
        End Sub
        Default Public Overridable ReadOnly Property Item(Index As Object) As T
            Get
                If TypeOf Index Is String AndAlso Not IsNumeric(Index) Then
                    For Each x In List
                        Dim p = x.GetType().GetProperty("Name")
                        If p IsNot Nothing AndAlso String.Equals(CStr(p.GetValue(x)), CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return x
                    Next
                    Throw New ArgumentException("The requested member of the collection does not exist.")
                End If
                Return List(CInt(Index) - Base)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Friend Function Add(x As T) As T
            List.Add(x)
            Return x
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class
    ''' <summary>0-based collection, as DAO's.</summary>
    Public Class Items0(Of T)
        Inherits Items(Of T)
        Friend Sub New()
            Base = 0
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Core
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
        msoTriStateMixed = -2
        msoTriStateToggle = -3
    End Enum
    Public Enum MsoThemeColorSchemeIndex
        msoThemeDark1 = 1
        msoThemeLight1 = 2
        msoThemeDark2 = 3
        msoThemeLight2 = 4
        msoThemeAccent1 = 5
        msoThemeAccent2 = 6
        msoThemeAccent3 = 7
        msoThemeAccent4 = 8
        msoThemeAccent5 = 9
        msoThemeAccent6 = 10
        msoThemeHyperlink = 11
        msoThemeFollowedHyperlink = 12
    End Enum

    Public Enum MsoShapeType
        msoAutoShape = 1
        msoCallout = 2
        msoChart = 3
        msoComment = 4
        msoFreeform = 5
        msoGroup = 6
        msoEmbeddedOLEObject = 7
        msoLine = 9
        msoPicture = 13
        msoPlaceholder = 14
        msoTextEffect = 15
        msoMedia = 16
        msoTextBox = 17
        msoTable = 19
        msoDiagram = 21
        msoSmartArt = 24
    End Enum
    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
        msoShapeParallelogram = 2
        msoShapeTrapezoid = 3
        msoShapeDiamond = 4
        msoShapeRoundedRectangle = 5
        msoShapeOctagon = 6
        msoShapeIsoscelesTriangle = 7
        msoShapeRightTriangle = 8
        msoShapeOval = 9
    End Enum
    Public Enum MsoFillType
        msoFillSolid = 1
        msoFillPatterned = 2
        msoFillGradient = 3
        msoFillTextured = 4
        msoFillBackground = 5
        msoFillPicture = 6
    End Enum
    Public Enum MsoGradientStyle
        msoGradientHorizontal = 1
        msoGradientVertical = 2
        msoGradientDiagonalUp = 3
        msoGradientDiagonalDown = 4
        msoGradientFromCorner = 5
        msoGradientFromTitle = 6
        msoGradientFromCenter = 7
    End Enum
    Public Enum MsoGradientColorType
        msoGradientOneColor = 1
        msoGradientTwoColors = 2
        msoGradientPresetColors = 3
        msoGradientMultiColor = 4
    End Enum
    Public Enum MsoPresetGradientType
        msoGradientEarlySunset = 1
        msoGradientLateSunset = 2
        msoGradientNightfall = 3
        msoGradientDaybreak = 4
        msoGradientHorizon = 5
    End Enum
    Public Enum MsoPresetTextEffect
        msoTextEffect1 = 0
        msoTextEffect2 = 1
        msoTextEffect3 = 2
        msoTextEffect4 = 3
        msoTextEffect5 = 4
    End Enum
    Public Enum MsoPictureColorType
        msoPictureAutomatic = 1
        msoPictureGrayscale = 2
        msoPictureBlackAndWhite = 3
        msoPictureWatermark = 4
    End Enum
    Public Enum MsoDiagramType
        msoDiagramOrgChart = 1
        msoDiagramCycle = 2
        msoDiagramRadial = 3
        msoDiagramPyramid = 4
        msoDiagramVenn = 5
        msoDiagramTarget = 6
    End Enum
    Public Enum MsoOrgChartLayoutType
        msoOrgChartLayoutStandard = 1
        msoOrgChartLayoutBothHanging = 2
        msoOrgChartLayoutLeftHanging = 3
        msoOrgChartLayoutRightHanging = 4
    End Enum
    Public Enum MsoHyperlinkType
        msoHyperlinkRange = 0
        msoHyperlinkShape = 1
        msoHyperlinkInlineShape = 2
    End Enum
    Public Enum MsoAnimEffect
        msoAnimEffectCustom = 0
        msoAnimEffectAppear = 1
        msoAnimEffectFly = 2
        msoAnimEffectBlinds = 3
        msoAnimEffectBox = 4
        msoAnimEffectFade = 10
    End Enum
    Public Enum MsoVerticalAnchor
        msoAnchorTop = 1
        msoAnchorTopBaseline = 2
        msoAnchorMiddle = 3
        msoAnchorBottom = 4
        msoAnchorBottomBaseLine = 5
    End Enum
    Public Enum MsoTextOrientation
        msoTextOrientationHorizontal = 1
        msoTextOrientationUpward = 2
        msoTextOrientationDownward = 3
    End Enum
    Public Enum MsoOrientation
        msoOrientationHorizontal = 1
        msoOrientationVertical = 2
    End Enum

    Public Class CommandBars
        Inherits Items(Of CommandBar)
        ''' <summary>
        ''' An unknown bar name silently creates a new bar, where Office raises an error; this name
        ''' match is case-sensitive.
        ''' </summary>
        Default Public Overrides ReadOnly Property Item(Index As Object) As CommandBar
            Get
                If TypeOf Index Is String AndAlso Not IsNumeric(Index) AndAlso Not List.Exists(Function(b) b.Name = CStr(Index)) Then Add(New CommandBar With {.Name = CStr(Index)})
                Return MyBase.Item(Index)
            End Get
        End Property
        ''' <summary>
        ''' Type, Tag and Visible are ignored, and only Id is compared; a missing Id is compared as
        ''' 0.
        ''' </summary>
        Public Function FindControl(Optional Type As Object = Nothing, Optional Id As Object = Nothing, Optional Tag As Object = Nothing, Optional Visible As Object = Nothing) As CommandBarButton
            Return List.SelectMany(Function(b) b.Controls.List).FirstOrDefault(Function(c) c.Id = CInt(Id))
        End Function
    End Class
    Public Class CommandBar
        Public Property Name As String
        Public Property Visible As Boolean
        Public ReadOnly Property Controls As New CommandBarControls
    End Class
    ''' <summary>A bar's buttons; a name finds the button by its caption.</summary>
    Public Class CommandBarControls
        Inherits Items(Of CommandBarButton)
        Default Public Overrides ReadOnly Property Item(Index As Object) As CommandBarButton
            Get
                If TypeOf Index Is String AndAlso Not IsNumeric(Index) Then Return List.First(Function(c) c.Caption = CStr(Index))
                Return MyBase.Item(Index)
            End Get
        End Property
        ''' <summary>
        ''' Type is ignored, so the result is always a button.
        ''' </summary>
        Public Overloads Function Add(Optional Type As Object = Nothing, Optional Id As Object = Nothing) As CommandBarButton
            Return MyBase.Add(New CommandBarButton With {.Id = If(Id Is Nothing, 1, CInt(Id))})
        End Function
    End Class
    Public Delegate Sub _CommandBarButtonEvents_ClickEventHandler(Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
    Public Class CommandBarButton
        Public Event Click As _CommandBarButtonEvents_ClickEventHandler
        Public Property Caption As String
        Public Property Id As Integer
        ''' <summary>
        ''' Only the Click handlers run, and CancelDefault is never read, so no built-in action runs
        ''' as it would in Office.
        ''' </summary>
        Public Sub Execute()
            Dim cancel As Boolean
            RaiseEvent Click(Me, cancel)
        End Sub
    End Class

    Public Class DocumentProperties
        Inherits Items(Of DocumentProperty)
    End Class
    Public Class DocumentProperty
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class OfficeTheme
        Public ReadOnly Property ThemeColorScheme As New ThemeColorScheme
    End Class
    Public Class ThemeColorScheme
        Private ReadOnly m_Colors As New Dictionary(Of Integer, ThemeColor)
        Public Function Colors(Index As MsoThemeColorSchemeIndex) As ThemeColor
            If Not m_Colors.ContainsKey(Index) Then m_Colors(Index) = New ThemeColor
            Return m_Colors(Index)
        End Function
    End Class
    Public Class ThemeColor
        Public Property RGB As Integer
    End Class
End Namespace
