' The typed dataset DataSetQuestion's missing parts, in the form its pieces (DataSetQuestion*.Designer.vb) use:
' the tables 学習分野tbl (its columns as frm_Index reads a 学習分野tbl: 学習分野ID, 学習分野) and 関連問題tbl (the cloud
' proxy's 関連問題 without its own subject), and every table's typed row, row-change event and its handler.
Partial Public Class DataSetQuestion

    Partial Public Class 学習分野tblDataTable
        Inherits Global.System.Data.TypedTableBase(Of 学習分野tblRow)
        ''' <summary>
        ''' Cached column objects for the typed accessors. InitClass creates them for a new table,
        ''' and InitVars re-binds them by name after deserialization or Clone. Until one of the two
        ''' runs, both are Nothing and neither the column properties nor the row accessors can work.
        ''' </summary>
        Private column学習分野ID As Global.System.Data.DataColumn
        Private column学習分野 As Global.System.Data.DataColumn

        ''' <summary>
        ''' The name is set before InitClass, and BeginInit/EndInit wrap the schema setup so the two
        ''' columns and the key constraint are added as one initialization step of a new, empty
        ''' 学習分野tbl.
        ''' </summary>
        Public Sub New()
            Me.TableName = "学習分野tbl"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies only table-level settings from an existing table, not its columns or rows;
        ''' neither InitClass nor InitVars runs, so the column fields stay Nothing. It reads
        ''' table.DataSet, so the source table must belong to a DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only where the source table differs
            ' from its DataSet, so a setting that matches the DataSet stays inherited instead of
            ' being fixed on this table.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            ' Locales are compared by their ToString names, so two CultureInfo objects for the
            ' same culture count as equal and nothing is set.
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then Me.Locale = table.Locale
            If table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        ''' <summary>
        ''' Used on deserialization: the base constructor restores columns and rows from the
        ''' serialized data, and InitVars then points the cached fields at those restored columns by
        ''' name.
        ''' </summary>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub
        Public ReadOnly Property 学習分野IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column学習分野ID
            End Get
        End Property
        Public ReadOnly Property 学習分野Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学習分野
            End Get
        End Property
        ''' <summary>
        ''' Counts every entry in Rows, which can include rows marked Deleted that are not yet
        ''' removed by AcceptChanges, so it can exceed the number of live rows.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The cast holds because NewRowFromBuilder makes each row of this table a 学習分野tblRow; an
        ''' index outside 0 to Count-1 makes Rows throw IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As 学習分野tblRow
            Get
                Return CType(Me.Rows(index), 学習分野tblRow)
            End Get
        End Property
        ''' <summary>
        ''' Typed counterparts of DataTable's RowChanging, RowChanged, RowDeleting and RowDeleted;
        ''' the On* overrides below raise them right after the base events, with the row already
        ''' cast to 学習分野tblRow.
        ''' </summary>
        Public Event 学習分野tblRowChanging As 学習分野tblRowChangeEventHandler
        Public Event 学習分野tblRowChanged As 学習分野tblRowChangeEventHandler
        Public Event 学習分野tblRowDeleting As 学習分野tblRowChangeEventHandler
        Public Event 学習分野tblRowDeleted As 学習分野tblRowChangeEventHandler
        ''' <summary>
        ''' Adds a detached row, such as one from New学習分野tblRow. Rows.Add throws if the row already
        ''' belongs to a table, if its 学習分野ID is DBNull (the column forbids nulls), or if that ID is
        ''' already present (the key).
        ''' </summary>
        Public Overloads Sub Add学習分野tblRow(ByVal row As 学習分野tblRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Values go into ItemArray in column order, 学習分野ID then 学習分野, so reordering the columns in
        ''' InitClass means reordering this array. Example: with ID 3 already present,
        ''' Add学習分野tblRow(3, "x") fails in Rows.Add with ConstraintException and the new row stays
        ''' detached.
        ''' </summary>
        Public Overloads Function Add学習分野tblRow(ByVal 学習分野ID As Integer, ByVal 学習分野 As String) As 学習分野tblRow
            Dim row As 学習分野tblRow = CType(Me.NewRow, 学習分野tblRow)
            row.ItemArray = New Object() {学習分野ID, 学習分野}
            Me.Rows.Add(row)
            Return row
        End Function
        ''' <summary>
        ''' Rows.Find searches the primary key set up in InitClass. With rows for IDs 1 and 5,
        ''' FindBy学習分野ID(5) returns the second row and FindBy学習分野ID(7) returns Nothing, so callers
        ''' must test the result before using it.
        ''' </summary>
        Public Function FindBy学習分野ID(ByVal 学習分野ID As Integer) As 学習分野tblRow
            Return CType(Me.Rows.Find(New Object() {学習分野ID}), 学習分野tblRow)
        End Function
        ''' <summary>
        ''' MyBase.Clone copies the schema, not the rows, into an instance it gets from
        ''' CreateInstance, so the cast holds; InitVars then binds the copy's cached fields to its
        ''' copied columns by name.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As 学習分野tblDataTable = CType(MyBase.Clone, 学習分野tblDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' The base DataTable calls this whenever it needs a fresh instance of the same kind, as
        ''' Clone does, so copies keep the typed row class and the typed events.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New 学習分野tblDataTable()
        End Function
        ''' <summary>
        ''' Looks the columns up by name, so it only works on a table whose columns carry exactly
        ''' the names InitClass uses; a name that is not found leaves its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.column学習分野ID = MyBase.Columns("学習分野ID")
            Me.column学習分野 = MyBase.Columns("学習分野")
        End Sub
        ''' <summary>
        ''' Builds the schema: 学習分野ID as a required, unique Integer that is also the primary key,
        ''' and 学習分野 as a String that may be DBNull. Only the parameterless constructor calls it.
        ''' </summary>
        Private Sub InitClass()
            Me.column学習分野ID = New Global.System.Data.DataColumn("学習分野ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学習分野ID)
            Me.column学習分野 = New Global.System.Data.DataColumn("学習分野", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学習分野)
            ' The last argument, isPrimaryKey True, makes this constraint set the table's
            ' PrimaryKey to 学習分野ID; that key is what FindBy学習分野ID searches and what rejects a
            ' second row with the same ID.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.column学習分野ID}, True))
            ' The column-level rules match the constraint above; AllowDBNull False makes Rows.Add
            ' throw NoNullAllowedException for a row whose 学習分野ID was never set.
            Me.column学習分野ID.AllowDBNull = False
            Me.column学習分野ID.Unique = True
        End Sub
        ''' <summary>
        ''' Returns a detached, empty 学習分野tblRow with this table's schema; it joins the table only
        ''' after its 学習分野ID is set and it is passed to Add学習分野tblRow.
        ''' </summary>
        Public Function New学習分野tblRow() As 学習分野tblRow
            Return CType(Me.NewRow, 学習分野tblRow)
        End Function
        ''' <summary>
        ''' Every row made through NewRow comes from here, which is why the casts to 学習分野tblRow in
        ''' Item, New学習分野tblRow and the event overrides hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New 学習分野tblRow(builder)
        End Function
        ''' <summary>
        ''' Reports the typed row class to the base table, matching what NewRowFromBuilder builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(学習分野tblRow)
        End Function
        ''' <summary>
        ''' Base RowChanged handlers run first, then typed handlers get the same row and action. For
        ''' example, Add学習分野tblRow leads here with DataRowAction.Add, and setting 学習分野 on an
        ''' attached row leads here with Change.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent 学習分野tblRowChanged(Me, New 学習分野tblRowChangeEvent(CType(e.Row, 学習分野tblRow), e.Action))
        End Sub
        ''' <summary>
        ''' Raised before the change is applied; an exception thrown by a handler propagates out of
        ''' the Add or edit that caused it.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent 学習分野tblRowChanging(Me, New 学習分野tblRowChangeEvent(CType(e.Row, 学習分野tblRow), e.Action))
        End Sub
        ''' <summary>
        ''' Raised after row.Delete has marked the row, so reading its current values through the
        ''' typed properties throws DeletedRowInaccessibleException.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent 学習分野tblRowDeleted(Me, New 学習分野tblRowChangeEvent(CType(e.Row, 学習分野tblRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent 学習分野tblRowDeleting(Me, New 学習分野tblRowChangeEvent(CType(e.Row, 学習分野tblRow), e.Action))
        End Sub
        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once, so it is not kept as a Deleted row
        ''' for change tracking as row.Delete would keep it; a row that is not in this table makes
        ''' it throw.
        ''' </summary>
        Public Sub Remove学習分野tblRow(ByVal row As 学習分野tblRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    Partial Public Class 関連問題tblDataTable
        Inherits Global.System.Data.TypedTableBase(Of 関連問題tblRow)
        ''' <summary>
        ''' Cached column objects, created by InitClass for a new table and re-bound by name in
        ''' InitVars after Clone or deserialization.
        ''' </summary>
        Private column関連元の問題ID As Global.System.Data.DataColumn
        Private column関連先の科目ID As Global.System.Data.DataColumn
        Private column関連先の問題ID As Global.System.Data.DataColumn
        Private columnArg1 As Global.System.Data.DataColumn
        Private columnArg2 As Global.System.Data.DataColumn

        ''' <summary>
        ''' Same construction order as 学習分野tbl, but this table's InitClass adds no key and no
        ''' constraint, so rows may repeat, every column may be DBNull, and there is no lookup by
        ''' key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "関連問題tbl"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies table-level settings only, under the same rules as the 学習分野tbl constructor: the
        ''' source table must belong to a DataSet, settings equal to the DataSet's are skipped, and
        ''' no columns are created.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then Me.Locale = table.Locale
            If table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        ''' <summary>
        ''' Deserialization restores the schema through the base constructor; InitVars then re-binds
        ''' all five cached column fields by name.
        ''' </summary>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub
        Public ReadOnly Property 関連元の問題IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column関連元の問題ID
            End Get
        End Property
        Public ReadOnly Property 関連先の科目IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column関連先の科目ID
            End Get
        End Property
        Public ReadOnly Property 関連先の問題IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column関連先の問題ID
            End Get
        End Property
        Public ReadOnly Property Arg1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg1
            End Get
        End Property
        Public ReadOnly Property Arg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg2
            End Get
        End Property
        ''' <summary>
        ''' Counts every entry in Rows, including rows marked Deleted that are still held for change
        ''' tracking.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        ''' <summary>
        ''' The cast holds because NewRowFromBuilder makes each row here a 関連問題tblRow; an index
        ''' outside 0 to Count-1 throws IndexOutOfRangeException.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As 関連問題tblRow
            Get
                Return CType(Me.Rows(index), 関連問題tblRow)
            End Get
        End Property
        ''' <summary>
        ''' Typed row events, raised from the On* overrides below right after the matching base
        ''' DataTable event.
        ''' </summary>
        Public Event 関連問題tblRowChanging As 関連問題tblRowChangeEventHandler
        Public Event 関連問題tblRowChanged As 関連問題tblRowChangeEventHandler
        Public Event 関連問題tblRowDeleting As 関連問題tblRowChangeEventHandler
        Public Event 関連問題tblRowDeleted As 関連問題tblRowChangeEventHandler
        ''' <summary>
        ''' With no key or null rule on this table, Rows.Add does not reject a duplicate or an empty
        ''' row; it still throws if the row already belongs to a table.
        ''' </summary>
        Public Overloads Sub Add関連問題tblRow(ByVal row As 関連問題tblRow)
            Me.Rows.Add(row)
        End Sub
        ''' <summary>
        ''' Values follow the InitClass column order: 関連元の問題ID, 関連先の科目ID, 関連先の問題ID, Arg1, Arg2.
        ''' Calling it twice with (10, "S1", 20, "a", "b") adds two identical rows, since nothing
        ''' enforces uniqueness.
        ''' </summary>
        Public Overloads Function Add関連問題tblRow(ByVal 関連元の問題ID As Integer, ByVal 関連先の科目ID As String, ByVal 関連先の問題ID As Integer, ByVal Arg1 As String, ByVal Arg2 As String) As 関連問題tblRow
            Dim row As 関連問題tblRow = CType(Me.NewRow, 関連問題tblRow)
            row.ItemArray = New Object() {関連元の問題ID, 関連先の科目ID, 関連先の問題ID, Arg1, Arg2}
            Me.Rows.Add(row)
            Return row
        End Function
        ''' <summary>
        ''' The base Clone copies the schema without rows into an instance from CreateInstance;
        ''' InitVars then binds the copy's five cached fields to its copied columns.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As 関連問題tblDataTable = CType(MyBase.Clone, 関連問題tblDataTable)
            cln.InitVars()
            Return cln
        End Function
        ''' <summary>
        ''' Called by the base DataTable when it needs a fresh instance, as in Clone, so copies keep
        ''' the typed row class.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New 関連問題tblDataTable()
        End Function
        ''' <summary>
        ''' Name lookups; a table whose columns lack one of these five names leaves that field
        ''' Nothing, and the matching row property then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.column関連元の問題ID = MyBase.Columns("関連元の問題ID")
            Me.column関連先の科目ID = MyBase.Columns("関連先の科目ID")
            Me.column関連先の問題ID = MyBase.Columns("関連先の問題ID")
            Me.columnArg1 = MyBase.Columns("Arg1")
            Me.columnArg2 = MyBase.Columns("Arg2")
        End Sub
        ''' <summary>
        ''' Defines two Integer IDs around a String 科目ID, then two String arguments; no column is
        ''' marked required or unique, and no primary key is set.
        ''' </summary>
        Private Sub InitClass()
            Me.column関連元の問題ID = New Global.System.Data.DataColumn("関連元の問題ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column関連元の問題ID)
            Me.column関連先の科目ID = New Global.System.Data.DataColumn("関連先の科目ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column関連先の科目ID)
            Me.column関連先の問題ID = New Global.System.Data.DataColumn("関連先の問題ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column関連先の問題ID)
            Me.columnArg1 = New Global.System.Data.DataColumn("Arg1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg1)
            Me.columnArg2 = New Global.System.Data.DataColumn("Arg2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg2)
        End Sub
        ''' <summary>
        ''' Returns a detached 関連問題tblRow; it joins the table only when passed to Add関連問題tblRow.
        ''' </summary>
        Public Function New関連問題tblRow() As 関連問題tblRow
            Return CType(Me.NewRow, 関連問題tblRow)
        End Function
        ''' <summary>
        ''' Every row this table creates is a 関連問題tblRow, which is what lets Item, New関連問題tblRow and
        ''' the event overrides cast without failing.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New 関連問題tblRow(builder)
        End Function
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(関連問題tblRow)
        End Function
        ''' <summary>
        ''' Base handlers run first, then typed handlers receive the row cast to 関連問題tblRow with the
        ''' same DataRowAction, such as Add after Add関連問題tblRow.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent 関連問題tblRowChanged(Me, New 関連問題tblRowChangeEvent(CType(e.Row, 関連問題tblRow), e.Action))
        End Sub
        ''' <summary>
        ''' Raised before the change is applied, so a handler that throws stops the Add or edit in
        ''' progress.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent 関連問題tblRowChanging(Me, New 関連問題tblRowChangeEvent(CType(e.Row, 関連問題tblRow), e.Action))
        End Sub
        ''' <summary>
        ''' Raised after the row is marked Deleted, so its current values can no longer be read
        ''' through the typed properties.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent 関連問題tblRowDeleted(Me, New 関連問題tblRowChangeEvent(CType(e.Row, 関連問題tblRow), e.Action))
        End Sub
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent 関連問題tblRowDeleting(Me, New 関連問題tblRowChangeEvent(CType(e.Row, 関連問題tblRow), e.Action))
        End Sub
        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted; a row not in this table makes
        ''' Rows.Remove throw.
        ''' </summary>
        Public Sub Remove関連問題tblRow(ByVal row As 関連問題tblRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    ' 設問tbl's piece lacks the constructors the other tables have.
    Partial Public Class 設問tblDataTable
        ''' <summary>
        ''' Names the table 設問tbl and runs its InitClass between BeginInit and EndInit, the same
        ''' order the other tables' parameterless constructors use.
        ''' </summary>
        Public Sub New()
            Me.TableName = "設問tbl"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        ''' <summary>
        ''' Copies table-level settings from a table that must belong to a DataSet, since
        ''' table.DataSet is read directly; CaseSensitive, Locale and Namespace are taken only where
        ''' they differ from that DataSet.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            Me.TableName = table.TableName
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then Me.CaseSensitive = table.CaseSensitive
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then Me.Locale = table.Locale
            If table.Namespace <> table.DataSet.Namespace Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        ''' <summary>
        ''' After the base constructor restores the serialized schema and rows, InitVars binds the
        ''' cached column fields by name.
        ''' </summary>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub
    End Class

    Partial Public Class 問題tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once in the constructor so each property can read its column
        ''' object directly instead of looking it up by name.
        ''' </summary>
        Private table問題tbl As 問題tblDataTable

        ''' <summary>
        ''' The cast requires the owning table to be a 問題tblDataTable; rows reach this constructor
        ''' through the table's DataRowBuilder when NewRow runs.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table問題tbl = CType(Me.Table, 問題tblDataTable)
        End Sub
        ''' <summary>
        ''' No Try here: a DBNull 問題ID fails the Integer conversion with a plain
        ''' InvalidCastException instead of a StrongTypingException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table問題tbl.問題IDColumn), Integer)
            End Get
            Set
                ' Writing a column on an attached row raises the column and row change events with
                ' DataRowAction.Change and marks an unchanged row Modified until AcceptChanges.
                Me(Me.table問題tbl.問題IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' DBNull cannot be converted to Integer, so the InvalidCastException is rethrown as
        ''' StrongTypingException naming the table and column, with the original exception kept as
        ''' InnerException.
        ''' </summary>
        Public Property 学習分野ID() As Integer
            Get
                Try
                    Return CType(Me(Me.table問題tbl.学習分野IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '学習分野ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.学習分野IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' String getters use the same wrapping: a DBNull value fails the String conversion, and
        ''' the getter throws StrongTypingException for 問題tbl and that column rather than returning
        ''' Nothing.
        ''' </summary>
        Public Property ファイル名() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.ファイル名Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'ファイル名' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.ファイル名Column) = value
            End Set
        End Property
        Public Property 課題ファイル名() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.課題ファイル名Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '課題ファイル名' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.課題ファイル名Column) = value
            End Set
        End Property
        Public Property 学習内容() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.学習内容Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '学習内容' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.学習内容Column) = value
            End Set
        End Property
        Public Property 問題文() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.問題文Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '問題文' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.問題文Column) = value
            End Set
        End Property
        Public Property 問題文フォント() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.問題文フォントColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '問題文フォント' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.問題文フォントColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The stored value is converted to Single on each read; a DBNull value throws
        ''' StrongTypingException, so code that reads 表示順 needs the column filled.
        ''' </summary>
        Public Property 表示順() As Single
            Get
                Try
                    Return CType(Me(Me.table問題tbl.表示順Column), Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '表示順' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.表示順Column) = value
            End Set
        End Property
        ''' <summary>
        ''' The Boolean flags have no fallback: a DBNull value throws StrongTypingException instead
        ''' of reading as False, so callers must not treat an unset flag as off.
        ''' </summary>
        Public Property 出題しない() As Boolean
            Get
                Try
                    Return CType(Me(Me.table問題tbl.出題しないColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '出題しない' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.出題しないColumn) = value
            End Set
        End Property
        Public Property タスクバーを表示() As Boolean
            Get
                Try
                    Return CType(Me(Me.table問題tbl.タスクバーを表示Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'タスクバーを表示' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.タスクバーを表示Column) = value
            End Set
        End Property
        Public Property 再起動() As Boolean
            Get
                Try
                    Return CType(Me(Me.table問題tbl.再起動Column), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 '再起動' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.再起動Column) = value
            End Set
        End Property
        ''' <summary>
        ''' The Simulation text columns are read as String with the same DBNull handling; the getter
        ''' hands back the stored text unchanged.
        ''' </summary>
        Public Property Simulation基準ID() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Simulation基準IDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Simulation基準ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Simulation基準IDColumn) = value
            End Set
        End Property
        Public Property SimulationArgments判定() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.SimulationArgments判定Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'SimulationArgments判定' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.SimulationArgments判定Column) = value
            End Set
        End Property
        Public Property SimulationArgmentsSetup() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.SimulationArgmentsSetupColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'SimulationArgmentsSetup' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.SimulationArgmentsSetupColumn) = value
            End Set
        End Property
        Public Property SimulationArgmentsRemove() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.SimulationArgmentsRemoveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'SimulationArgmentsRemove' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.SimulationArgmentsRemoveColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as Integer; a DBNull value throws StrongTypingException rather than returning 0.
        ''' </summary>
        Public Property アプリケーション区分() As Integer
            Get
                Try
                    Return CType(Me(Me.table問題tbl.アプリケーション区分Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'アプリケーション区分' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.アプリケーション区分Column) = value
            End Set
        End Property
        ''' <summary>
        ''' Same Boolean rule as 出題しない: DBNull throws StrongTypingException instead of reading as
        ''' False.
        ''' </summary>
        Public Property Simulationコメントを表示しない() As Boolean
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Simulationコメントを表示しないColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Simulationコメントを表示しない' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Simulationコメントを表示しないColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Arg1 to Arg5 share one pattern: the stored text is returned as String, and a DBNull
        ''' value throws StrongTypingException naming the Arg column.
        ''' </summary>
        Public Property Arg1() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Arg1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Arg1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Arg1Column) = value
            End Set
        End Property
        Public Property Arg2() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Arg2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Arg2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Arg2Column) = value
            End Set
        End Property
        Public Property Arg3() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Arg3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Arg3' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Arg3Column) = value
            End Set
        End Property
        Public Property Arg4() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Arg4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Arg4' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Arg4Column) = value
            End Set
        End Property
        Public Property Arg5() As String
            Get
                Try
                    Return CType(Me(Me.table問題tbl.Arg5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題tbl' にある列 'Arg5' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題tbl.Arg5Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for the typed 問題tbl row events: the row and the DataRowAction, both fixed at
    ''' construction and exposed read-only.
    ''' </summary>
    Public Class 問題tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 問題tblRow
        Private eventAction As Global.System.Data.DataRowAction
        ''' <summary>
        ''' Stores both values as given; a Nothing row is not checked here.
        ''' </summary>
        Public Sub New(ByVal row As 問題tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 問題tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the typed 問題tbl row events, taking the sender and a
    ''' 問題tblRowChangeEvent.
    ''' </summary>
    Public Delegate Sub 問題tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 問題tblRowChangeEvent)

    Partial Public Class 学習分野tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once in the constructor so the properties can use its cached
        ''' column objects.
        ''' </summary>
        Private table学習分野tbl As 学習分野tblDataTable

        ''' <summary>
        ''' The cast holds for rows made by 学習分野tblDataTable.NewRowFromBuilder, which is the only
        ''' row type that table creates.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table学習分野tbl = CType(Me.Table, 学習分野tblDataTable)
        End Sub
        ''' <summary>
        ''' No Try is needed in practice for rows in the table, because 学習分野ID is declared non-null;
        ''' a detached row whose ID was never set still fails here with InvalidCastException.
        ''' </summary>
        Public Property 学習分野ID() As Integer
            Get
                Return CType(Me(Me.table学習分野tbl.学習分野IDColumn), Integer)
            End Get
            Set
                Me(Me.table学習分野tbl.学習分野IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' 学習分野 may hold DBNull, so reading it can throw StrongTypingException; setting it on an
        ''' attached row raises 学習分野tblRowChanging and 学習分野tblRowChanged with Change.
        ''' </summary>
        Public Property 学習分野() As String
            Get
                Try
                    Return CType(Me(Me.table学習分野tbl.学習分野Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '学習分野tbl' にある列 '学習分野' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table学習分野tbl.学習分野Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data passed to 学習分野tbl handlers; Row is the same object the table raised the base
    ''' event for.
    ''' </summary>
    Public Class 学習分野tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 学習分野tblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 学習分野tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 学習分野tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the four typed 学習分野tbl events raised from the table's On* overrides.
    ''' </summary>
    Public Delegate Sub 学習分野tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 学習分野tblRowChangeEvent)

    Partial Public Class 設問tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once so each property reads its column object directly.
        ''' </summary>
        Private table設問tbl As 設問tblDataTable

        ''' <summary>
        ''' Requires the owning table to be a 設問tblDataTable; any other table makes the cast throw
        ''' InvalidCastException.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table設問tbl = CType(Me.Table, 設問tblDataTable)
        End Sub
        ''' <summary>
        ''' 問題ID and 設問ID are read without a Try, so DBNull in either surfaces as
        ''' InvalidCastException rather than StrongTypingException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table設問tbl.問題IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問tbl.問題IDColumn) = value
            End Set
        End Property
        Public Property 設問ID() As Integer
            Get
                Return CType(Me(Me.table設問tbl.設問IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問tbl.設問IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The remaining Integer IDs are wrapped: a DBNull 評価スキルID, 評価タスクID or 基礎問題ID throws
        ''' StrongTypingException naming 設問tbl.
        ''' </summary>
        Public Property 評価スキルID() As Integer
            Get
                Try
                    Return CType(Me(Me.table設問tbl.評価スキルIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問tbl' にある列 '評価スキルID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問tbl.評価スキルIDColumn) = value
            End Set
        End Property
        Public Property 評価タスクID() As Integer
            Get
                Try
                    Return CType(Me(Me.table設問tbl.評価タスクIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問tbl' にある列 '評価タスクID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問tbl.評価タスクIDColumn) = value
            End Set
        End Property
        Public Property 基礎問題ID() As Integer
            Get
                Try
                    Return CType(Me(Me.table設問tbl.基礎問題IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問tbl' にある列 '基礎問題ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問tbl.基礎問題IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as String; DBNull throws StrongTypingException instead of returning Nothing or an
        ''' empty string.
        ''' </summary>
        Public Property 設問判定結合() As String
            Get
                Try
                    Return CType(Me(Me.table設問tbl.設問判定結合Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問tbl' にある列 '設問判定結合' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問tbl.設問判定結合Column) = value
            End Set
        End Property
        ''' <summary>
        ''' Arg1 and Arg2 follow the same String rule: stored text is returned unchanged and DBNull
        ''' throws StrongTypingException.
        ''' </summary>
        Public Property Arg1() As String
            Get
                Try
                    Return CType(Me(Me.table設問tbl.Arg1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問tbl' にある列 'Arg1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問tbl.Arg1Column) = value
            End Set
        End Property
        Public Property Arg2() As String
            Get
                Try
                    Return CType(Me(Me.table設問tbl.Arg2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問tbl' にある列 'Arg2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問tbl.Arg2Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 設問tbl row events, holding the row and its DataRowAction read-only.
    ''' </summary>
    Public Class 設問tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 設問tblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 設問tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 設問tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 設問tbl row events.
    ''' </summary>
    Public Delegate Sub 設問tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 設問tblRowChangeEvent)

    Partial Public Class 評価スキルtblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once in the constructor for direct column access.
        ''' </summary>
        Private table評価スキルtbl As 評価スキルtblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table評価スキルtbl = CType(Me.Table, 評価スキルtblDataTable)
        End Sub
        ''' <summary>
        ''' Read without a Try, so a DBNull 評価スキルID throws InvalidCastException directly.
        ''' </summary>
        Public Property 評価スキルID() As Integer
            Get
                Return CType(Me(Me.table評価スキルtbl.評価スキルIDColumn), Integer)
            End Get
            Set
                Me(Me.table評価スキルtbl.評価スキルIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' A DBNull 評価スキル throws StrongTypingException naming 評価スキルtbl and the column.
        ''' </summary>
        Public Property 評価スキル() As String
            Get
                Try
                    Return CType(Me(Me.table評価スキルtbl.評価スキルColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '評価スキルtbl' にある列 '評価スキル' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table評価スキルtbl.評価スキルColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 評価スキルtbl row events, fixed at construction.
    ''' </summary>
    Public Class 評価スキルtblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 評価スキルtblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 評価スキルtblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 評価スキルtblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 評価スキルtbl row events.
    ''' </summary>
    Public Delegate Sub 評価スキルtblRowChangeEventHandler(ByVal sender As Object, ByVal e As 評価スキルtblRowChangeEvent)

    Partial Public Class 評価タスクtblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once; the row must belong to a 評価タスクtblDataTable.
        ''' </summary>
        Private table評価タスクtbl As 評価タスクtblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table評価タスクtbl = CType(Me.Table, 評価タスクtblDataTable)
        End Sub
        ''' <summary>
        ''' Unlike the other tables' first ID, this one is wrapped, so a DBNull 評価タスクID throws
        ''' StrongTypingException.
        ''' </summary>
        Public Property 評価タスクID() As Integer
            Get
                Try
                    Return CType(Me(Me.table評価タスクtbl.評価タスクIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '評価タスクtbl' にある列 '評価タスクID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table評価タスクtbl.評価タスクIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' 評価スキルID is also wrapped here; DBNull throws StrongTypingException naming 評価タスクtbl.
        ''' </summary>
        Public Property 評価スキルID() As Integer
            Get
                Try
                    Return CType(Me(Me.table評価タスクtbl.評価スキルIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '評価タスクtbl' にある列 '評価スキルID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table評価タスクtbl.評価スキルIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as String; a DBNull value throws StrongTypingException.
        ''' </summary>
        Public Property 評価タスク() As String
            Get
                Try
                    Return CType(Me(Me.table評価タスクtbl.評価タスクColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '評価タスクtbl' にある列 '評価タスク' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table評価タスクtbl.評価タスクColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 評価タスクtbl row events.
    ''' </summary>
    Public Class 評価タスクtblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 評価タスクtblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 評価タスクtblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 評価タスクtblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 評価タスクtbl row events.
    ''' </summary>
    Public Delegate Sub 評価タスクtblRowChangeEventHandler(ByVal sender As Object, ByVal e As 評価タスクtblRowChangeEvent)

    Partial Public Class 評価判定tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once for direct column access.
        ''' </summary>
        Private table評価判定tbl As 評価判定tblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table評価判定tbl = CType(Me.Table, 評価判定tblDataTable)
        End Sub
        ''' <summary>
        ''' 問題ID, 設問ID and 設問判定ID are read without a Try, so DBNull in any of them throws
        ''' InvalidCastException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table評価判定tbl.問題IDColumn), Integer)
            End Get
            Set
                Me(Me.table評価判定tbl.問題IDColumn) = value
            End Set
        End Property
        Public Property 設問ID() As Integer
            Get
                Return CType(Me(Me.table評価判定tbl.設問IDColumn), Integer)
            End Get
            Set
                Me(Me.table評価判定tbl.設問IDColumn) = value
            End Set
        End Property
        Public Property 設問判定ID() As Integer
            Get
                Return CType(Me(Me.table評価判定tbl.設問判定IDColumn), Integer)
            End Get
            Set
                Me(Me.table評価判定tbl.設問判定IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The only wrapped column in this row: a DBNull 設問判定コメント throws StrongTypingException.
        ''' </summary>
        Public Property 設問判定コメント() As String
            Get
                Try
                    Return CType(Me(Me.table評価判定tbl.設問判定コメントColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '評価判定tbl' にある列 '設問判定コメント' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table評価判定tbl.設問判定コメントColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 評価判定tbl row events.
    ''' </summary>
    Public Class 評価判定tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 評価判定tblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 評価判定tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 評価判定tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 評価判定tbl row events.
    ''' </summary>
    Public Delegate Sub 評価判定tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 評価判定tblRowChangeEvent)

    Partial Public Class 設問基準tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once; the row must belong to a 設問基準tblDataTable.
        ''' </summary>
        Private table設問基準tbl As 設問基準tblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table設問基準tbl = CType(Me.Table, 設問基準tblDataTable)
        End Sub
        ''' <summary>
        ''' The four Integer IDs in this row are read without a Try, so DBNull in any of them throws
        ''' InvalidCastException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table設問基準tbl.問題IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問基準tbl.問題IDColumn) = value
            End Set
        End Property
        Public Property 設問ID() As Integer
            Get
                Return CType(Me(Me.table設問基準tbl.設問IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問基準tbl.設問IDColumn) = value
            End Set
        End Property
        Public Property 設問判定ID() As Integer
            Get
                Return CType(Me(Me.table設問基準tbl.設問判定IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問基準tbl.設問判定IDColumn) = value
            End Set
        End Property
        Public Property 設問基準ID() As Integer
            Get
                Return CType(Me(Me.table設問基準tbl.設問基準IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問基準tbl.設問基準IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The String columns from here on are wrapped: DBNull throws StrongTypingException naming
        ''' 設問基準tbl.
        ''' </summary>
        Public Property Office基準ID() As String
            Get
                Try
                    Return CType(Me(Me.table設問基準tbl.Office基準IDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問基準tbl' にある列 'Office基準ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問基準tbl.Office基準IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Returned as stored; this getter neither parses nor trims the text.
        ''' </summary>
        Public Property Argments判定() As String
            Get
                Try
                    Return CType(Me(Me.table設問基準tbl.Argments判定Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問基準tbl' にある列 'Argments判定' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問基準tbl.Argments判定Column) = value
            End Set
        End Property
        Public Property ArgmentsSetup() As String
            Get
                Try
                    Return CType(Me(Me.table設問基準tbl.ArgmentsSetupColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問基準tbl' にある列 'ArgmentsSetup' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問基準tbl.ArgmentsSetupColumn) = value
            End Set
        End Property
        Public Property ArgmentsRemove() As String
            Get
                Try
                    Return CType(Me(Me.table設問基準tbl.ArgmentsRemoveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問基準tbl' にある列 'ArgmentsRemove' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問基準tbl.ArgmentsRemoveColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as String; DBNull throws StrongTypingException.
        ''' </summary>
        Public Property 備考() As String
            Get
                Try
                    Return CType(Me(Me.table設問基準tbl.備考Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問基準tbl' にある列 '備考' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問基準tbl.備考Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 設問基準tbl row events.
    ''' </summary>
    Public Class 設問基準tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 設問基準tblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 設問基準tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 設問基準tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 設問基準tbl row events.
    ''' </summary>
    Public Delegate Sub 設問基準tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 設問基準tblRowChangeEvent)

    Partial Public Class 設問設定tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once; the row must belong to a 設問設定tblDataTable.
        ''' </summary>
        Private table設問設定tbl As 設問設定tblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table設問設定tbl = CType(Me.Table, 設問設定tblDataTable)
        End Sub
        ''' <summary>
        ''' 問題ID, 設問ID and 設問設定ID are read without a Try, so DBNull throws InvalidCastException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table設問設定tbl.問題IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問設定tbl.問題IDColumn) = value
            End Set
        End Property
        Public Property 設問ID() As Integer
            Get
                Return CType(Me(Me.table設問設定tbl.設問IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問設定tbl.設問IDColumn) = value
            End Set
        End Property
        Public Property 設問設定ID() As Integer
            Get
                Return CType(Me(Me.table設問設定tbl.設問設定IDColumn), Integer)
            End Get
            Set
                Me(Me.table設問設定tbl.設問設定IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The String columns are wrapped: DBNull throws StrongTypingException naming 設問設定tbl and
        ''' the column.
        ''' </summary>
        Public Property Office設定ID() As String
            Get
                Try
                    Return CType(Me(Me.table設問設定tbl.Office設定IDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問設定tbl' にある列 'Office設定ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問設定tbl.Office設定IDColumn) = value
            End Set
        End Property
        Public Property ArgmentsSetup() As String
            Get
                Try
                    Return CType(Me(Me.table設問設定tbl.ArgmentsSetupColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問設定tbl' にある列 'ArgmentsSetup' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問設定tbl.ArgmentsSetupColumn) = value
            End Set
        End Property
        Public Property ArgmentsRemove() As String
            Get
                Try
                    Return CType(Me(Me.table設問設定tbl.ArgmentsRemoveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問設定tbl' にある列 'ArgmentsRemove' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問設定tbl.ArgmentsRemoveColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as stored text, in the same pattern as ArgmentsSetup and ArgmentsRemove.
        ''' </summary>
        Public Property ArgmentsSetupRemove() As String
            Get
                Try
                    Return CType(Me(Me.table設問設定tbl.ArgmentsSetupRemoveColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問設定tbl' にある列 'ArgmentsSetupRemove' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問設定tbl.ArgmentsSetupRemoveColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as String; DBNull throws StrongTypingException.
        ''' </summary>
        Public Property 備考() As String
            Get
                Try
                    Return CType(Me(Me.table設問設定tbl.備考Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '設問設定tbl' にある列 '備考' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table設問設定tbl.備考Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 設問設定tbl row events.
    ''' </summary>
    Public Class 設問設定tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 設問設定tblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 設問設定tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 設問設定tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 設問設定tbl row events.
    ''' </summary>
    Public Delegate Sub 設問設定tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 設問設定tblRowChangeEvent)

    Partial Public Class 問題スライドtblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once; the row must belong to a 問題スライドtblDataTable.
        ''' </summary>
        Private table問題スライドtbl As 問題スライドtblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table問題スライドtbl = CType(Me.Table, 問題スライドtblDataTable)
        End Sub
        ''' <summary>
        ''' Both properties of this row are read without a Try, so DBNull throws
        ''' InvalidCastException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table問題スライドtbl.問題IDColumn), Integer)
            End Get
            Set
                Me(Me.table問題スライドtbl.問題IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Setting it on an attached row raises the table's row change events with Change.
        ''' </summary>
        Public Property 問題スライドID() As Integer
            Get
                Return CType(Me(Me.table問題スライドtbl.問題スライドIDColumn), Integer)
            End Get
            Set
                Me(Me.table問題スライドtbl.問題スライドIDColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 問題スライドtbl row events.
    ''' </summary>
    Public Class 問題スライドtblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 問題スライドtblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 問題スライドtblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 問題スライドtblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 問題スライドtbl row events.
    ''' </summary>
    Public Delegate Sub 問題スライドtblRowChangeEventHandler(ByVal sender As Object, ByVal e As 問題スライドtblRowChangeEvent)

    Partial Public Class 問題エリアtblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once; the row must belong to a 問題エリアtblDataTable.
        ''' </summary>
        Private table問題エリアtbl As 問題エリアtblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table問題エリアtbl = CType(Me.Table, 問題エリアtblDataTable)
        End Sub
        ''' <summary>
        ''' Read without a Try, so a DBNull 問題ID throws InvalidCastException.
        ''' </summary>
        Public Property 問題ID() As Integer
            Get
                Return CType(Me(Me.table問題エリアtbl.問題IDColumn), Integer)
            End Get
            Set
                Me(Me.table問題エリアtbl.問題IDColumn) = value
            End Set
        End Property
        Public Property 問題スライドID() As Integer
            Get
                Return CType(Me(Me.table問題エリアtbl.問題スライドIDColumn), Integer)
            End Get
            Set
                Me(Me.table問題エリアtbl.問題スライドIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' A String read with no Try: DBNull fails the String conversion with InvalidCastException,
        ''' not StrongTypingException.
        ''' </summary>
        Public Property 問題エリアID() As String
            Get
                Return CType(Me(Me.table問題エリアtbl.問題エリアIDColumn), String)
            End Get
            Set
                Me(Me.table問題エリアtbl.問題エリアIDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' The only wrapped column in this row; a DBNull エリア throws StrongTypingException.
        ''' </summary>
        Public Property エリア() As String
            Get
                Try
                    Return CType(Me(Me.table問題エリアtbl.エリアColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '問題エリアtbl' にある列 'エリア' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table問題エリアtbl.エリアColumn) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for typed 問題エリアtbl row events.
    ''' </summary>
    Public Class 問題エリアtblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 問題エリアtblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 問題エリアtblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 問題エリアtblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for typed 問題エリアtbl row events.
    ''' </summary>
    Public Delegate Sub 問題エリアtblRowChangeEventHandler(ByVal sender As Object, ByVal e As 問題エリアtblRowChangeEvent)

    Partial Public Class 関連問題tblRow
        Inherits Global.System.Data.DataRow
        ''' <summary>
        ''' The owning table, cast once; the row must belong to a 関連問題tblDataTable, whose
        ''' NewRowFromBuilder builds this class.
        ''' </summary>
        Private table関連問題tbl As 関連問題tblDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.table関連問題tbl = CType(Me.Table, 関連問題tblDataTable)
        End Sub
        ''' <summary>
        ''' Every getter in this row is wrapped, because no column of 関連問題tbl forbids DBNull; a
        ''' DBNull 関連元の問題ID throws StrongTypingException.
        ''' </summary>
        Public Property 関連元の問題ID() As Integer
            Get
                Try
                    Return CType(Me(Me.table関連問題tbl.関連元の問題IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '関連問題tbl' にある列 '関連元の問題ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table関連問題tbl.関連元の問題IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' A String 科目ID between two Integer IDs; DBNull throws StrongTypingException naming
        ''' 関連問題tbl.
        ''' </summary>
        Public Property 関連先の科目ID() As String
            Get
                Try
                    Return CType(Me(Me.table関連問題tbl.関連先の科目IDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '関連問題tbl' にある列 '関連先の科目ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table関連問題tbl.関連先の科目IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Read as Integer; DBNull throws StrongTypingException rather than returning 0.
        ''' </summary>
        Public Property 関連先の問題ID() As Integer
            Get
                Try
                    Return CType(Me(Me.table関連問題tbl.関連先の問題IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '関連問題tbl' にある列 '関連先の問題ID' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table関連問題tbl.関連先の問題IDColumn) = value
            End Set
        End Property
        ''' <summary>
        ''' Arg1 and Arg2 return stored text and throw StrongTypingException on DBNull.
        ''' </summary>
        Public Property Arg1() As String
            Get
                Try
                    Return CType(Me(Me.table関連問題tbl.Arg1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '関連問題tbl' にある列 'Arg1' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table関連問題tbl.Arg1Column) = value
            End Set
        End Property
        Public Property Arg2() As String
            Get
                Try
                    Return CType(Me(Me.table関連問題tbl.Arg2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("テーブル '関連問題tbl' にある列 'Arg2' の値は DBNull です。", e)
                End Try
            End Get
            Set
                Me(Me.table関連問題tbl.Arg2Column) = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for the typed 関連問題tbl events raised by 関連問題tblDataTable's On* overrides.
    ''' </summary>
    Public Class 関連問題tblRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As 関連問題tblRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As 関連問題tblRow, ByVal action As Global.System.Data.DataRowAction)
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As 関連問題tblRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Handler signature for the four typed 関連問題tbl row events.
    ''' </summary>
    Public Delegate Sub 関連問題tblRowChangeEventHandler(ByVal sender As Object, ByVal e As 関連問題tblRowChangeEvent)
End Class
