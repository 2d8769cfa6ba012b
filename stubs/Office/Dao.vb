' Stand-in for Office (no Office on these machines): DAO, the data objects Access hands out through
' CurrentDb and DBEngine. Plain objects: a database's tables (fields, indexes, validation, rows) and
' relations are kept in memory; no .accdb is read. OpenRecordset takes a table name or
' "SELECT <fields or *> FROM <table>" only: the stand-in has no SQL engine.
Namespace DAO
    ' DAO's collections are 0-based.
    Public Class DBEngine
        Public ReadOnly Property Workspaces As New Workspaces
        Public Sub New()
            Workspaces.Add(New Workspace)
        End Sub
    End Class
    Public Class Workspaces
        Inherits Items0(Of Workspace)
    End Class
    Public Class Workspace
        Public ReadOnly Property Databases As New Databases
        Public Sub Close()
            Databases.List.Clear()
        End Sub
    End Class
    Public Class Databases
        Inherits Items0(Of Database)
    End Class

    Public Class Database
        Public Property Name As String
        Public ReadOnly Property TableDefs As New TableDefs
        Public ReadOnly Property Relations As New Relations
        ''' <summary>
        ''' Type, Options and LockEdit are ignored, and the returned recordset reads the table's own
        ''' row list.
        ''' </summary>
        Public Function OpenRecordset(Name As String, Optional Type As Object = Nothing, Optional Options As Object = Nothing, Optional LockEdit As Object = Nothing) As Recordset
            Dim m = Text.RegularExpressions.Regex.Match(Name.Trim().TrimEnd(";"c), "^SELECT\s+(.+?)\s+FROM\s+\[?([^\]\s]+)\]?$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim t = TableDefs(If(m.Success, m.Groups(2).Value, Name))
            Dim cols = If(m.Success AndAlso m.Groups(1).Value.Trim() <> "*",
                          m.Groups(1).Value.Split(","c).Select(Function(c) c.Trim().Trim("["c, "]"c)).ToArray(),
                          t.Fields.List.Select(Function(f) f.Name).ToArray())
            Return New Recordset(cols, t.Rows)
        End Function
        ''' <summary>
        ''' Empty body, unlike Workspace.Close, so the database stays in its workspace.
        ''' </summary>
        Public Sub Close()
        End Sub
        Public Function CreateTableDef(Optional Name As Object = Nothing) As TableDef
            Return New TableDef With {.Name = CStr(Name)}
        End Function
        Public Function CreateRelation(Optional Name As Object = Nothing, Optional Table As Object = Nothing, Optional ForeignTable As Object = Nothing, Optional Attributes As Object = Nothing) As Relation
            Return New Relation With {.Name = CStr(Name), .Table = If(CStr(Table), ""), .ForeignTable = If(CStr(ForeignTable), ""), .Attributes = CInt(If(Attributes, 0))}
        End Function
    End Class
    ''' <summary>DAO's Append, shared by the collections the database is built with.</summary>
    Public Class Appendable(Of T)
        Inherits Items0(Of T)
        ''' <summary>
        ''' Adds without checking for duplicate names; DAO raises an error when an object with that
        ''' name already exists.
        ''' </summary>
        Public Sub Append([Object] As Object)
            Add(CType([Object], T))
        End Sub
    End Class

    Public Class TableDef
        Public Property Name As String
        Public Property ValidationRule As String = ""
        Public Property ValidationText As String = ""
        Public ReadOnly Property Fields As New Fields
        Public ReadOnly Property Indexes As New Indexes
        ''' <summary>The table's rows, each by field name (the stand-in's store; no .accdb is read).</summary>
        Public ReadOnly Property Rows As New List(Of Dictionary(Of String, Object))
        Public ReadOnly Property RecordCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property
        Public Function CreateField(Optional Name As Object = Nothing, Optional Type As Object = Nothing, Optional Size As Object = Nothing) As Field
            Return New Field With {.Name = CStr(Name), .Type = CShort(If(Type, DataTypeEnum.dbText)), .Size = CInt(If(Size, 255))}
        End Function
        Public Function CreateIndex(Optional Name As Object = Nothing) As Index
            Return New Index With {.Name = CStr(Name)}
        End Function
    End Class
    Public Class TableDefs
        Inherits Appendable(Of TableDef)
    End Class
    Public Class Fields
        Inherits Appendable(Of Field)
    End Class
    Public Class Field
        Public Property Name As String
        Public Property Type As Short = CShort(DataTypeEnum.dbText)
        Public Property Size As Integer = 255
        Public Property DefaultValue As Object = ""
        Public Property ForeignName As String = ""
        Public Property Value As Object
        Public ReadOnly Property Properties As New Properties
    End Class
    Public Class Properties
        Inherits Items0(Of [Property])
    End Class
    Public Class [Property]
        Public Property Name As String
        Public Property Value As Object
    End Class
    Public Class Index
        Public Property Name As String
        Public Property Primary As Boolean
        Public ReadOnly Property Fields As New Fields
        Public Function CreateField(Optional Name As Object = Nothing) As Field
            Return New Field With {.Name = CStr(Name)}
        End Function
    End Class
    Public Class Indexes
        Inherits Appendable(Of Index)
    End Class
    Public Class Relation
        Public Property Name As String
        Public Property Table As String = ""
        Public Property ForeignTable As String = ""
        Public Property Attributes As Integer
        Public ReadOnly Property Fields As New Fields
        Public Function CreateField(Optional Name As Object = Nothing) As Field
            Return New Field With {.Name = CStr(Name)}
        End Function
    End Class
    Public Class Relations
        Inherits Appendable(Of Relation)
    End Class

    Public Class Recordset
        Private ReadOnly Columns As String()
        Private ReadOnly Rows As List(Of Dictionary(Of String, Object))
        Private Position As Integer = -1
        Friend Sub New(columns As String(), rows As List(Of Dictionary(Of String, Object)))
            Me.Columns = columns
            Me.Rows = rows
            If rows.Count > 0 Then Position = 0
        End Sub
        Public ReadOnly Property EOF As Boolean
            Get
                Return Position < 0 OrElse Position >= Rows.Count
            End Get
        End Property
        Public ReadOnly Property Fields As Fields
            Get
                Dim f As New Fields
                For Each c In Columns
                    ' A listed column the table lacks reads as Nothing, whereas DAO fails when the
                    ' query is opened.
                    f.Add(New Field With {.Name = c, .Value = If(EOF OrElse Not Rows(Position).ContainsKey(c), Nothing, Rows(Position)(c))})
                Next
                Return f
            End Get
        End Property
        Public Sub MoveFirst()
            If Rows.Count = 0 Then Throw New Runtime.InteropServices.COMException("No current record.")
            Position = 0
        End Sub
        Public Sub MoveNext()
            If EOF Then Throw New Runtime.InteropServices.COMException("No current record.")
            Position += 1
        End Sub
        Public Sub Close()
        End Sub
    End Class

    Public Enum RecordsetTypeEnum
        dbOpenTable = 1
        dbOpenDynaset = 2
        dbOpenSnapshot = 4
        dbOpenForwardOnly = 8
        dbOpenDynamic = 16
    End Enum
    Public Enum DataTypeEnum
        dbBoolean = 1
        dbByte = 2
        dbInteger = 3
        dbLong = 4
        dbCurrency = 5
        dbSingle = 6
        dbDouble = 7
        dbDate = 8
        dbText = 10
        dbLongBinary = 11
        dbMemo = 12
    End Enum
End Namespace
