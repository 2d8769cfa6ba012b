Option Strict Off
Option Explicit On

Partial Public Class DataSetQuestion
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DataSetQuestion = New DataSetQuestion()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class 問題tblDataTable
        Inherits Global.System.Data.TypedTableBase(Of 問題tblRow)
        
        Private column問題ID As Global.System.Data.DataColumn
        
        Private column学習分野ID As Global.System.Data.DataColumn
        
        Private columnファイル名 As Global.System.Data.DataColumn
        
        Private column課題ファイル名 As Global.System.Data.DataColumn
        
        Private column学習内容 As Global.System.Data.DataColumn
        
        Private column問題文 As Global.System.Data.DataColumn
        
        Private column問題文フォント As Global.System.Data.DataColumn
        
        Private column表示順 As Global.System.Data.DataColumn
        
        Private column出題しない As Global.System.Data.DataColumn
        
        Private columnタスクバーを表示 As Global.System.Data.DataColumn
        
        Private column再起動 As Global.System.Data.DataColumn
        
        Private columnSimulation基準ID As Global.System.Data.DataColumn
        
        Private columnSimulationArgments判定 As Global.System.Data.DataColumn
        
        Private columnSimulationArgmentsSetup As Global.System.Data.DataColumn
        
        Private columnSimulationArgmentsRemove As Global.System.Data.DataColumn
        
        Private columnアプリケーション区分 As Global.System.Data.DataColumn
        
        Private columnSimulationコメントを表示しない As Global.System.Data.DataColumn
        
        Private columnArg1 As Global.System.Data.DataColumn
        
        Private columnArg2 As Global.System.Data.DataColumn
        
        Private columnArg3 As Global.System.Data.DataColumn
        
        Private columnArg4 As Global.System.Data.DataColumn
        
        Private columnArg5 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "問題tbl"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 問題IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column問題ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学習分野IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column学習分野ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ファイル名Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnファイル名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 課題ファイル名Column() As Global.System.Data.DataColumn
            Get
                Return Me.column課題ファイル名
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 学習内容Column() As Global.System.Data.DataColumn
            Get
                Return Me.column学習内容
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 問題文Column() As Global.System.Data.DataColumn
            Get
                Return Me.column問題文
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 問題文フォントColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column問題文フォント
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 表示順Column() As Global.System.Data.DataColumn
            Get
                Return Me.column表示順
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 出題しないColumn() As Global.System.Data.DataColumn
            Get
                Return Me.column出題しない
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property タスクバーを表示Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnタスクバーを表示
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property 再起動Column() As Global.System.Data.DataColumn
            Get
                Return Me.column再起動
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Simulation基準IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimulation基準ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SimulationArgments判定Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimulationArgments判定
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SimulationArgmentsSetupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimulationArgmentsSetup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SimulationArgmentsRemoveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimulationArgmentsRemove
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property アプリケーション区分Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnアプリケーション区分
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Simulationコメントを表示しないColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimulationコメントを表示しない
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Arg1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Arg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Arg3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Arg4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Arg5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnArg5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As 問題tblRow
            Get
                Return CType(Me.Rows(index),問題tblRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event 問題tblRowChanging As 問題tblRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event 問題tblRowChanged As 問題tblRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event 問題tblRowDeleting As 問題tblRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event 問題tblRowDeleted As 問題tblRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Add問題tblRow(ByVal row As 問題tblRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Add問題tblRow( _
                    ByVal 問題ID As Integer,  _
                    ByVal parent学習分野tblRowBy学習分野tbl_問題tbl As 学習分野tblRow,  _
                    ByVal ファイル名 As String,  _
                    ByVal 課題ファイル名 As String,  _
                    ByVal 学習内容 As String,  _
                    ByVal 問題文 As String,  _
                    ByVal 問題文フォント As String,  _
                    ByVal 表示順 As Single,  _
                    ByVal 出題しない As Boolean,  _
                    ByVal タスクバーを表示 As Boolean,  _
                    ByVal 再起動 As Boolean,  _
                    ByVal Simulation基準ID As String,  _
                    ByVal SimulationArgments判定 As String,  _
                    ByVal SimulationArgmentsSetup As String,  _
                    ByVal SimulationArgmentsRemove As String,  _
                    ByVal アプリケーション区分 As Integer,  _
                    ByVal Simulationコメントを表示しない As Boolean,  _
                    ByVal Arg1 As String,  _
                    ByVal Arg2 As String,  _
                    ByVal Arg3 As String,  _
                    ByVal Arg4 As String,  _
                    ByVal Arg5 As String) As 問題tblRow
            Dim row問題tblRow As 問題tblRow = CType(Me.NewRow,問題tblRow)
            Dim columnValuesArray() As Object = New Object() {問題ID, Nothing, ファイル名, 課題ファイル名, 学習内容, 問題文, 問題文フォント, 表示順, 出題しない, タスクバーを表示, 再起動, Simulation基準ID, SimulationArgments判定, SimulationArgmentsSetup, SimulationArgmentsRemove, アプリケーション区分, Simulationコメントを表示しない, Arg1, Arg2, Arg3, Arg4, Arg5}
            If (Not (parent学習分野tblRowBy学習分野tbl_問題tbl) Is Nothing) Then
                columnValuesArray(1) = parent学習分野tblRowBy学習分野tbl_問題tbl(0)
            End If
            row問題tblRow.ItemArray = columnValuesArray
            Me.Rows.Add(row問題tblRow)
            Return row問題tblRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindBy問題ID(ByVal 問題ID As Integer) As 問題tblRow
            Return CType(Me.Rows.Find(New Object() {問題ID}),問題tblRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As 問題tblDataTable = CType(MyBase.Clone,問題tblDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New 問題tblDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.column問題ID = MyBase.Columns("問題ID")
            Me.column学習分野ID = MyBase.Columns("学習分野ID")
            Me.columnファイル名 = MyBase.Columns("ファイル名")
            Me.column課題ファイル名 = MyBase.Columns("課題ファイル名")
            Me.column学習内容 = MyBase.Columns("学習内容")
            Me.column問題文 = MyBase.Columns("問題文")
            Me.column問題文フォント = MyBase.Columns("問題文フォント")
            Me.column表示順 = MyBase.Columns("表示順")
            Me.column出題しない = MyBase.Columns("出題しない")
            Me.columnタスクバーを表示 = MyBase.Columns("タスクバーを表示")
            Me.column再起動 = MyBase.Columns("再起動")
            Me.columnSimulation基準ID = MyBase.Columns("Simulation基準ID")
            Me.columnSimulationArgments判定 = MyBase.Columns("SimulationArgments判定")
            Me.columnSimulationArgmentsSetup = MyBase.Columns("SimulationArgmentsSetup")
            Me.columnSimulationArgmentsRemove = MyBase.Columns("SimulationArgmentsRemove")
            Me.columnアプリケーション区分 = MyBase.Columns("アプリケーション区分")
            Me.columnSimulationコメントを表示しない = MyBase.Columns("Simulationコメントを表示しない")
            Me.columnArg1 = MyBase.Columns("Arg1")
            Me.columnArg2 = MyBase.Columns("Arg2")
            Me.columnArg3 = MyBase.Columns("Arg3")
            Me.columnArg4 = MyBase.Columns("Arg4")
            Me.columnArg5 = MyBase.Columns("Arg5")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.column問題ID = New Global.System.Data.DataColumn("問題ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column問題ID)
            Me.column学習分野ID = New Global.System.Data.DataColumn("学習分野ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学習分野ID)
            Me.columnファイル名 = New Global.System.Data.DataColumn("ファイル名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnファイル名)
            Me.column課題ファイル名 = New Global.System.Data.DataColumn("課題ファイル名", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column課題ファイル名)
            Me.column学習内容 = New Global.System.Data.DataColumn("学習内容", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column学習内容)
            Me.column問題文 = New Global.System.Data.DataColumn("問題文", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column問題文)
            Me.column問題文フォント = New Global.System.Data.DataColumn("問題文フォント", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column問題文フォント)
            Me.column表示順 = New Global.System.Data.DataColumn("表示順", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column表示順)
            Me.column出題しない = New Global.System.Data.DataColumn("出題しない", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column出題しない)
            Me.columnタスクバーを表示 = New Global.System.Data.DataColumn("タスクバーを表示", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnタスクバーを表示)
            Me.column再起動 = New Global.System.Data.DataColumn("再起動", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column再起動)
            Me.columnSimulation基準ID = New Global.System.Data.DataColumn("Simulation基準ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSimulation基準ID)
            Me.columnSimulationArgments判定 = New Global.System.Data.DataColumn("SimulationArgments判定", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSimulationArgments判定)
            Me.columnSimulationArgmentsSetup = New Global.System.Data.DataColumn("SimulationArgmentsSetup", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSimulationArgmentsSetup)
            Me.columnSimulationArgmentsRemove = New Global.System.Data.DataColumn("SimulationArgmentsRemove", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSimulationArgmentsRemove)
            Me.columnアプリケーション区分 = New Global.System.Data.DataColumn("アプリケーション区分", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnアプリケーション区分)
            Me.columnSimulationコメントを表示しない = New Global.System.Data.DataColumn("Simulationコメントを表示しない", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSimulationコメントを表示しない)
            Me.columnArg1 = New Global.System.Data.DataColumn("Arg1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg1)
            Me.columnArg2 = New Global.System.Data.DataColumn("Arg2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg2)
            Me.columnArg3 = New Global.System.Data.DataColumn("Arg3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg3)
            Me.columnArg4 = New Global.System.Data.DataColumn("Arg4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg4)
            Me.columnArg5 = New Global.System.Data.DataColumn("Arg5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArg5)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.column問題ID}, true))
            Me.column問題ID.AllowDBNull = false
            Me.column問題ID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function New問題tblRow() As 問題tblRow
            Return CType(Me.NewRow,問題tblRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New 問題tblRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(問題tblRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.問題tblRowChangedEvent) Is Nothing) Then
                RaiseEvent 問題tblRowChanged(Me, New 問題tblRowChangeEvent(CType(e.Row,問題tblRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.問題tblRowChangingEvent) Is Nothing) Then
                RaiseEvent 問題tblRowChanging(Me, New 問題tblRowChangeEvent(CType(e.Row,問題tblRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.問題tblRowDeletedEvent) Is Nothing) Then
                RaiseEvent 問題tblRowDeleted(Me, New 問題tblRowChangeEvent(CType(e.Row,問題tblRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
