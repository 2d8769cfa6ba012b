' Stand-in for Office (no Office on these machines): Access (Microsoft.Office.Interop.Access) and its
' VBA editor objects (Microsoft.Vbe.Interop). Plain objects: the forms and reports defined in the database,
' the ones open (with their view), the current object and the options keep in memory what is done to them;
' no window is shown and no .accdb is read (the database's tables live in the DAO stand-in, Dao.vb).
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Access
    <ProgId("Access.Application")>
    Public Class Application
        ''' <summary>The instance that was started last: what GetObject(, "Access.Application") attaches to.</summary>
        Public Shared Property Running As Application
        ''' <summary>
        ''' Each new instance becomes Running; real Access does not start merely because an object
        ''' is constructed, and no application window opens here.
        ''' </summary>
        Public Sub New()
            DoCmd = New DoCmd(Me)
            Running = Me
        End Sub
        Public ReadOnly Property Forms As New Forms
        Public ReadOnly Property Reports As New Reports
        Public ReadOnly Property DoCmd As DoCmd
        Public ReadOnly Property CurrentProject As New CurrentProject(Me)
        Public ReadOnly Property DBEngine As New DAO.DBEngine
        Public ReadOnly Property VBE As New Microsoft.Vbe.Interop.VBE
        Public ReadOnly Property CommandBars As New CommandBars
        Public Property Visible As Boolean
        ''' <summary>Forms and reports saved in the database, by name.</summary>
        Friend ReadOnly FormDefs As New List(Of Form)
        Friend ReadOnly ReportDefs As New List(Of Report)
        Private ReadOnly Options As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly OpenObjects As New List(Of KeyValuePair(Of AcObjectType, String))
        Public ReadOnly Property LastCommand As AcCommand
        Private m_Db As DAO.Database
        Friend Sub Track(type As AcObjectType, name As String, open As Boolean)
            OpenObjects.RemoveAll(Function(o) o.Key = type AndAlso String.Equals(o.Value, name, StringComparison.OrdinalIgnoreCase))
            If open Then OpenObjects.Add(New KeyValuePair(Of AcObjectType, String)(type, name))
        End Sub
        ''' <summary>
        ''' Hands back the same Database object on every call, whereas Access's CurrentDb creates a
        ''' new Database object on each call.
        ''' </summary>
        Public Function CurrentDb() As DAO.Database
            If m_Db Is Nothing Then Throw New COMException("Object variable or With block variable not set.")
            Return m_Db
        End Function
        Public Sub OpenCurrentDatabase(filepath As String, Optional Exclusive As Boolean = False, Optional bstrPassword As String = "")
            m_Db = New DAO.Database With {.Name = filepath}
            DBEngine.Workspaces(0).Databases.Add(m_Db)
        End Sub
        Public Sub CloseCurrentDatabase()
            DBEngine.Workspaces(0).Databases.List.Remove(m_Db)
            m_Db = Nothing
            Forms.List.Clear()
            Reports.List.Clear()
            OpenObjects.Clear()
        End Sub
        Public ReadOnly Property CurrentObjectType As AcObjectType
            Get
                Return If(OpenObjects.Count = 0, AcObjectType.acDefault, OpenObjects(OpenObjects.Count - 1).Key)
            End Get
        End Property
        Public ReadOnly Property CurrentObjectName As String
            Get
                Return If(OpenObjects.Count = 0, "", OpenObjects(OpenObjects.Count - 1).Value)
            End Get
        End Property
        ''' <summary>acSysCmdGetObjectState: 1 (acObjStateOpen) while the object is open, else 0.</summary>
        Public Function SysCmd(Action As AcSysCmdAction, Optional Argument2 As Object = Nothing, Optional Argument3 As Object = Nothing) As Object
            If Action <> AcSysCmdAction.acSysCmdGetObjectState Then Throw New NotSupportedException("SysCmd " & Action.ToString())
            Return If(OpenObjects.Exists(Function(o) o.Key = CInt(Argument2) AndAlso String.Equals(o.Value, CStr(Argument3), StringComparison.OrdinalIgnoreCase)), 1, 0)
        End Function
        Public Function CreateForm(Optional Database As Object = Nothing, Optional FormTemplate As Object = Nothing) As Form
            Dim f = New Form With {.Name = "Form" & (FormDefs.Count + 1), .CurrentView = 0}
            FormDefs.Add(f)
            Forms.Add(f)
            Track(AcObjectType.acForm, f.Name, True)
            Return f
        End Function
        ''' <summary>
        ''' Access requires the form to be open in Design view, but the stub does not check this;
        ''' Section and Parent are ignored, and every control is put in a flat list.
        ''' </summary>
        Public Function CreateControl(FormName As String, ControlType As AcControlType, Optional Section As AcSection = AcSection.acDetail, Optional Parent As Object = Nothing,
                                      Optional ColumnName As Object = Nothing, Optional Left As Object = Nothing, Optional Top As Object = Nothing, Optional Width As Object = Nothing, Optional Height As Object = Nothing) As Control
            Dim c As Control = If(ControlType = AcControlType.acTextBox, New TextBox, If(ControlType = AcControlType.acComboBox, New ComboBox, New Control))
            Dim f = Find(FormDefs, FormName)
            c.ControlType = ControlType
            c.ControlSource = If(CStr(ColumnName), "")
            c.Name = If(c.ControlSource <> "", c.ControlSource, "Control" & (f.Controls.Count + 1))
            c.Left = CInt(If(Left, 0)) : c.Top = CInt(If(Top, 0)) : c.Width = CInt(If(Width, 1701)) : c.Height = CInt(If(Height, 270))
            f.Controls.Add(c)
            Return c
        End Function
        Public Function CreateReport(Optional Database As Object = Nothing, Optional ReportTemplate As Object = Nothing) As Report
            Dim r = New Report With {.Name = "Report" & (ReportDefs.Count + 1), .CurrentView = AcView.acViewDesign}
            ReportDefs.Add(r)
            Reports.Add(r)
            Track(AcObjectType.acReport, r.Name, True)
            Return r
        End Function
        ''' <summary>
        ''' The Footer argument is ignored, so no group footer is ever created, unlike Access.
        ''' </summary>
        Public Function CreateGroupLevel(ReportName As String, Expression As String, Header As Short, Footer As Short) As Integer
            Dim r = Find(ReportDefs, ReportName)
            r.GroupLevels.Add(New GroupLevel With {.ControlSource = Expression, .GroupHeader = Header <> 0})
            Return r.GroupLevels.Count - 1
        End Function
        Friend Shared Function Find(Of T)(list As List(Of T), name As String) As T
            Return list.First(Function(x) String.Equals(CStr(GetType(T).GetProperty("Name").GetValue(x)), name, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function GetOption(OptionName As String) As Object
            Return If(Options.ContainsKey(OptionName), Options(OptionName), Nothing)
        End Function
        Public Sub SetOption(OptionName As String, Setting As Object)
            Options(OptionName) = Setting
        End Sub
        ''' <summary>
        ''' Only records the command; nothing is maximized, minimized or restored as Access would
        ''' do.
        ''' </summary>
        Public Sub RunCommand(Command As AcCommand)
            _LastCommand = Command
        End Sub
        ''' <summary>
        ''' The process does not end and Option1 is ignored; only the database is closed and Running
        ''' is cleared.
        ''' </summary>
        Public Sub Quit(Optional Option1 As AcQuitOption = AcQuitOption.acQuitSaveAll)
            If m_Db IsNot Nothing Then CloseCurrentDatabase()
            If Running Is Me Then Running = Nothing
        End Sub
    End Class

    Public Class DoCmd
        Private ReadOnly App As Application
        Friend Sub New(app As Application)
            Me.App = app
        End Sub
        ''' <summary>
        ''' FilterName, WhereCondition, DataMode and OpenArgs are accepted but ignored.
        ''' </summary>
        Public Sub OpenForm(FormName As Object, Optional View As AcFormView = AcFormView.acNormal, Optional FilterName As Object = Nothing, Optional WhereCondition As Object = Nothing,
                            Optional DataMode As AcFormOpenDataMode = AcFormOpenDataMode.acFormPropertySettings, Optional WindowMode As AcWindowMode = AcWindowMode.acWindowNormal, Optional OpenArgs As Object = Nothing)
            Dim f = Application.Find(App.FormDefs, CStr(FormName))
            f.CurrentView = CShort(If(View = AcFormView.acDesign, 0, If(View = AcFormView.acFormDS, 2, 1)))
            f.Visible = WindowMode <> AcWindowMode.acHidden
            If Not App.Forms.List.Contains(f) Then App.Forms.Add(f)
            App.Track(AcObjectType.acForm, f.Name, True)
        End Sub
        ''' <summary>
        ''' With acViewNormal, Access sends the report straight to the printer; here the report is
        ''' only marked open, and the filter, where clause and OpenArgs are ignored.
        ''' </summary>
        Public Sub OpenReport(ReportName As Object, Optional View As AcView = AcView.acViewNormal, Optional FilterName As Object = Nothing, Optional WhereCondition As Object = Nothing,
                              Optional WindowMode As AcWindowMode = AcWindowMode.acWindowNormal, Optional OpenArgs As Object = Nothing)
            Dim r = Application.Find(App.ReportDefs, CStr(ReportName))
            r.CurrentView = View
            If Not App.Reports.List.Contains(r) Then App.Reports.Add(r)
            App.Track(AcObjectType.acReport, r.Name, True)
        End Sub
        ''' <summary>Closes the named object, or the current one when no name is given.</summary>
        Public Sub Close(Optional ObjectType As AcObjectType = AcObjectType.acDefault, Optional ObjectName As Object = Nothing, Optional Save As AcCloseSave = AcCloseSave.acSavePrompt)
            Dim name = If(CStr(ObjectName), "")
            If name = "" Then
                ObjectType = App.CurrentObjectType
                name = App.CurrentObjectName
            End If
            App.Forms.List.RemoveAll(Function(f) ObjectType = AcObjectType.acForm AndAlso String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
            App.Reports.List.RemoveAll(Function(r) ObjectType = AcObjectType.acReport AndAlso String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase))
            App.Track(ObjectType, name, False)
        End Sub
        ''' <summary>
        ''' Empty body, whereas Access saves the object's design.
        ''' </summary>
        Public Sub Save(Optional ObjectType As AcObjectType = AcObjectType.acDefault, Optional ObjectName As Object = Nothing)
        End Sub
    End Class

    Public Class CurrentProject
        Private ReadOnly App As Application
        Friend Sub New(app As Application)
            Me.App = app
        End Sub
        Public ReadOnly Property AllForms As AllObjects
            Get
                Return New AllObjects(App.FormDefs.Select(Function(f) New AccessObject(f.Name, App.Forms.List.Contains(f), CType(f.CurrentView, AcCurrentView))))
            End Get
        End Property
        Public ReadOnly Property AllReports As AllObjects
            Get
                Return New AllObjects(App.ReportDefs.Select(Function(r) New AccessObject(r.Name, App.Reports.List.Contains(r), If(r.CurrentView = AcView.acViewPreview, AcCurrentView.acCurViewPreview, AcCurrentView.acCurViewReportBrowse))))
            End Get
        End Property
    End Class
    Public Class AccessObject
        Public ReadOnly Property Name As String
        Public ReadOnly Property IsLoaded As Boolean
        Private ReadOnly m_View As AcCurrentView
        Friend Sub New(name As String, loaded As Boolean, view As AcCurrentView)
            Me.Name = name
            IsLoaded = loaded
            m_View = view
        End Sub
        Public ReadOnly Property CurrentView As AcCurrentView
            Get
                Return If(IsLoaded, m_View, AcCurrentView.acCurViewDesign)
            End Get
        End Property
    End Class
    Public Class AllObjects
        Inherits Items(Of AccessObject)
        Friend Sub New(items As IEnumerable(Of AccessObject))
            MyBase.New(items)
        End Sub
    End Class

    Public Class Form
        Public Property Name As String
        Public Property RecordSource As String = ""
        Public Property CurrentRecord As Integer = 1
        Public Property CurrentView As Short
        Public Property Cycle As Byte
        Public Property DatasheetFontHeight As Short = 11
        Public Property DefaultView As Byte
        Public Property FrozenColumns As Short = 1
        Public Property Visible As Boolean = True
        Public ReadOnly Property Controls As New Controls
    End Class
    Public Class Forms
        Inherits Items(Of Form)
    End Class
    Public Class Report
        Public Property Name As String
        Public Property RecordSource As String = ""
        Friend CurrentView As AcView
        Public ReadOnly Property Controls As New Controls
        Public ReadOnly Property Printer As New Printer
        Friend ReadOnly GroupLevels As New List(Of GroupLevel)
        Public ReadOnly Property GroupLevel(Index As Integer) As GroupLevel
            Get
                Return GroupLevels(Index)
            End Get
        End Property
    End Class
    Public Class Reports
        Inherits Items(Of Report)
    End Class
    ''' <summary>Controls of a form or report; Item returns Object as Access's does.</summary>
    Public Class Controls
        Inherits Items(Of Object)
    End Class
    Public Class Control
        Public Property Name As String
        Public Property ControlType As AcControlType
        Public Property ControlSource As String = ""
        Public Property Caption As String = ""
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Width As Integer
        Public Property Height As Integer
        Public Property Visible As Boolean = True
    End Class
    Public Class TextBox
        Inherits Control
        Public Property Format As String = ""
        Public Property InputMask As String = ""
    End Class
    Public Class ComboBox
        Inherits Control
        Public Property BoundColumn As Integer = 1
        Public Property ColumnCount As Short = 1
        Public Property RowSource As String = ""
        Public Property ColumnWidths As String = ""
    End Class
    Public Class GroupLevel
        Public Property ControlSource As String = ""
        Public Property GroupHeader As Boolean
        Public Property GroupInterval As Integer = 1
        Public Property GroupOn As Short
        Public Property KeepTogether As Byte
        Public Property SortOrder As Boolean
    End Class
    Public Class Printer
        Public Property TopMargin As Integer = 1440
        Public Property BottomMargin As Integer = 1440
        Public Property LeftMargin As Integer = 1440
        Public Property RightMargin As Integer = 1440
        Public Property ColumnSpacing As Integer
        Public Property RowSpacing As Integer
        Public Property ItemLayout As AcPrintItemLayout = AcPrintItemLayout.acPRHorizontalColumnLayout
        Public Property ItemSizeHeight As Integer
        Public Property ItemSizeWidth As Integer
        Public Property ItemsAcross As Integer = 1
        Public Property Orientation As AcPrintOrientation = AcPrintOrientation.acPRORPortrait
        Public Property PaperSize As AcPrintPaperSize = AcPrintPaperSize.acPRPSA4
    End Class

    Public Enum AcCloseSave
        acSavePrompt = 0
        acSaveYes = 1
        acSaveNo = 2
    End Enum
    Public Enum AcCommand
        acCmdAppMaximize = 10
        acCmdAppMinimize = 11
        acCmdAppRestore = 13
    End Enum
    Public Enum AcControlType
        acLabel = 100
        acCommandButton = 104
        acCheckBox = 106
        acTextBox = 109
        acListBox = 110
        acComboBox = 111
        acSubform = 112
    End Enum
    Public Enum AcCurrentView
        acCurViewDesign = 0
        acCurViewFormBrowse = 1
        acCurViewDatasheet = 2
        acCurViewPreview = 5
        acCurViewReportBrowse = 6
        acCurViewLayout = 7
    End Enum
    Public Enum AcFormOpenDataMode
        acFormPropertySettings = -1
        acFormAdd = 0
        acFormEdit = 1
        acFormReadOnly = 2
    End Enum
    Public Enum AcFormView
        acNormal = 0
        acDesign = 1
        acPreview = 2
        acFormDS = 3
        acLayout = 6
    End Enum
    Public Enum AcObjectType
        acDefault = -1
        acTable = 0
        acQuery = 1
        acForm = 2
        acReport = 3
        acMacro = 4
        acModule = 5
    End Enum
    Public Enum AcSection
        acDetail = 0
        acHeader = 1
        acFooter = 2
        acPageHeader = 3
        acPageFooter = 4
    End Enum
    Public Enum AcSysCmdAction
        acSysCmdGetObjectState = 10
    End Enum
    Public Enum AcView
        acViewNormal = 0
        acViewDesign = 1
        acViewPreview = 2
        acViewReport = 5
        acViewLayout = 6
    End Enum
    Public Enum AcWindowMode
        acWindowNormal = 0
        acHidden = 1
        acIcon = 2
        acDialog = 3
    End Enum
    Public Enum AcQuitOption
        acQuitPrompt = 0
        acQuitSaveAll = 1
        acQuitSaveNone = 2
    End Enum
    Public Enum AcPrintItemLayout
        acPRHorizontalColumnLayout = 1953
        acPRVerticalColumnLayout = 1954
    End Enum
    Public Enum AcPrintOrientation
        acPRORPortrait = 1
        acPRORLandscape = 2
    End Enum
    Public Enum AcPrintPaperSize
        acPRPSLetter = 1
        acPRPSA3 = 8
        acPRPSA4 = 9
        acPRPSB5 = 13
    End Enum
End Namespace

Namespace Microsoft.Vbe.Interop
    Public Class VBE
        Public ReadOnly Property ActiveVBProject As New VBProject
    End Class
    Public Class VBProject
        Public ReadOnly Property VBComponents As New VBComponents
    End Class
    Public Class VBComponents
        Inherits Items(Of VBComponent)
    End Class
    Public Class VBComponent
        Public Property Name As String
        Public ReadOnly Property CodeModule As New CodeModule(Me)
    End Class
    ''' <summary>The module's code as lines (1-based).</summary>
    Public Class CodeModule
        Private ReadOnly Component As VBComponent
        Friend ReadOnly Code As New List(Of String)
        Friend Sub New(c As VBComponent)
            Component = c
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return Component.Name
            End Get
        End Property
        Public ReadOnly Property CountOfLines As Integer
            Get
                Return Code.Count
            End Get
        End Property
        Public ReadOnly Property Lines(StartLine As Integer, Count As Integer) As String
            Get
                Return String.Join(vbCrLf, Code.GetRange(StartLine - 1, Math.Min(Count, Code.Count - StartLine + 1)))
            End Get
        End Property
        ''' <summary>
        ''' Appends the text at the end of the module; VBE's AddFromString inserts it before the
        ''' module's first procedure.
        ''' </summary>
        Public Sub AddFromString(String_ As String)
            Code.AddRange(String_.Replace(vbCrLf, vbLf).Split(CChar(vbLf)))
        End Sub
    End Class
End Namespace
