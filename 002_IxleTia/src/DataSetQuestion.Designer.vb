'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DataSetQuestion"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DataSetQuestion
    Inherits Global.System.Data.DataSet
    
    Private table問題tbl As 問題tblDataTable
    
    Private table学習分野tbl As 学習分野tblDataTable
    
    Private table設問tbl As 設問tblDataTable
    
    Private table評価スキルtbl As 評価スキルtblDataTable
    
    Private table評価タスクtbl As 評価タスクtblDataTable
    
    Private table評価判定tbl As 評価判定tblDataTable
    
    Private table設問基準tbl As 設問基準tblDataTable
    
    Private table設問設定tbl As 設問設定tblDataTable
    
    Private table問題スライドtbl As 問題スライドtblDataTable
    
    Private table問題エリアtbl As 問題エリアtblDataTable
    
    Private table関連問題tbl As 関連問題tblDataTable
    
    Private relation学習分野tbl_問題tbl As Global.System.Data.DataRelation
    
    Private relation問題tbl_設問tbl As Global.System.Data.DataRelation
    
    Private relation評価スキルtbl_評価タスクtbl As Global.System.Data.DataRelation
    
    Private relation問題tbl_問題スライドtbl As Global.System.Data.DataRelation
    
    Private relation問題スライドtbl_問題エリアtbl As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("問題tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 問題tblDataTable(ds.Tables("問題tbl")))
            End If
            If (Not (ds.Tables("学習分野tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 学習分野tblDataTable(ds.Tables("学習分野tbl")))
            End If
            If (Not (ds.Tables("設問tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 設問tblDataTable(ds.Tables("設問tbl")))
            End If
            If (Not (ds.Tables("評価スキルtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 評価スキルtblDataTable(ds.Tables("評価スキルtbl")))
            End If
            If (Not (ds.Tables("評価タスクtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 評価タスクtblDataTable(ds.Tables("評価タスクtbl")))
            End If
            If (Not (ds.Tables("評価判定tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 評価判定tblDataTable(ds.Tables("評価判定tbl")))
            End If
            If (Not (ds.Tables("設問基準tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 設問基準tblDataTable(ds.Tables("設問基準tbl")))
            End If
            If (Not (ds.Tables("設問設定tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 設問設定tblDataTable(ds.Tables("設問設定tbl")))
            End If
            If (Not (ds.Tables("問題スライドtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 問題スライドtblDataTable(ds.Tables("問題スライドtbl")))
            End If
            If (Not (ds.Tables("問題エリアtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 問題エリアtblDataTable(ds.Tables("問題エリアtbl")))
            End If
            If (Not (ds.Tables("関連問題tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 関連問題tblDataTable(ds.Tables("関連問題tbl")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 問題tbl() As 問題tblDataTable
        Get
            Return Me.table問題tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 学習分野tbl() As 学習分野tblDataTable
        Get
            Return Me.table学習分野tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 設問tbl() As 設問tblDataTable
        Get
            Return Me.table設問tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 評価スキルtbl() As 評価スキルtblDataTable
        Get
            Return Me.table評価スキルtbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 評価タスクtbl() As 評価タスクtblDataTable
        Get
            Return Me.table評価タスクtbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 評価判定tbl() As 評価判定tblDataTable
        Get
            Return Me.table評価判定tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 設問基準tbl() As 設問基準tblDataTable
        Get
            Return Me.table設問基準tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 設問設定tbl() As 設問設定tblDataTable
        Get
            Return Me.table設問設定tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 問題スライドtbl() As 問題スライドtblDataTable
        Get
            Return Me.table問題スライドtbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 問題エリアtbl() As 問題エリアtblDataTable
        Get
            Return Me.table問題エリアtbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property 関連問題tbl() As 関連問題tblDataTable
        Get
            Return Me.table関連問題tbl
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DataSetQuestion = CType(MyBase.Clone,DataSetQuestion)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("問題tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 問題tblDataTable(ds.Tables("問題tbl")))
            End If
            If (Not (ds.Tables("学習分野tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 学習分野tblDataTable(ds.Tables("学習分野tbl")))
            End If
            If (Not (ds.Tables("設問tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 設問tblDataTable(ds.Tables("設問tbl")))
            End If
            If (Not (ds.Tables("評価スキルtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 評価スキルtblDataTable(ds.Tables("評価スキルtbl")))
            End If
            If (Not (ds.Tables("評価タスクtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 評価タスクtblDataTable(ds.Tables("評価タスクtbl")))
            End If
            If (Not (ds.Tables("評価判定tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 評価判定tblDataTable(ds.Tables("評価判定tbl")))
            End If
            If (Not (ds.Tables("設問基準tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 設問基準tblDataTable(ds.Tables("設問基準tbl")))
            End If
            If (Not (ds.Tables("設問設定tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 設問設定tblDataTable(ds.Tables("設問設定tbl")))
            End If
            If (Not (ds.Tables("問題スライドtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 問題スライドtblDataTable(ds.Tables("問題スライドtbl")))
            End If
            If (Not (ds.Tables("問題エリアtbl")) Is Nothing) Then
                MyBase.Tables.Add(New 問題エリアtblDataTable(ds.Tables("問題エリアtbl")))
            End If
            If (Not (ds.Tables("関連問題tbl")) Is Nothing) Then
                MyBase.Tables.Add(New 関連問題tblDataTable(ds.Tables("関連問題tbl")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.table問題tbl = CType(MyBase.Tables("問題tbl"),問題tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table問題tbl) Is Nothing) Then
                Me.table問題tbl.InitVars
            End If
        End If
        Me.table学習分野tbl = CType(MyBase.Tables("学習分野tbl"),学習分野tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table学習分野tbl) Is Nothing) Then
                Me.table学習分野tbl.InitVars
            End If
        End If
        Me.table設問tbl = CType(MyBase.Tables("設問tbl"),設問tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table設問tbl) Is Nothing) Then
                Me.table設問tbl.InitVars
            End If
        End If
        Me.table評価スキルtbl = CType(MyBase.Tables("評価スキルtbl"),評価スキルtblDataTable)
        If (initTable = true) Then
            If (Not (Me.table評価スキルtbl) Is Nothing) Then
                Me.table評価スキルtbl.InitVars
            End If
        End If
        Me.table評価タスクtbl = CType(MyBase.Tables("評価タスクtbl"),評価タスクtblDataTable)
        If (initTable = true) Then
            If (Not (Me.table評価タスクtbl) Is Nothing) Then
                Me.table評価タスクtbl.InitVars
            End If
        End If
        Me.table評価判定tbl = CType(MyBase.Tables("評価判定tbl"),評価判定tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table評価判定tbl) Is Nothing) Then
                Me.table評価判定tbl.InitVars
            End If
        End If
        Me.table設問基準tbl = CType(MyBase.Tables("設問基準tbl"),設問基準tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table設問基準tbl) Is Nothing) Then
                Me.table設問基準tbl.InitVars
            End If
        End If
        Me.table設問設定tbl = CType(MyBase.Tables("設問設定tbl"),設問設定tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table設問設定tbl) Is Nothing) Then
                Me.table設問設定tbl.InitVars
            End If
        End If
        Me.table問題スライドtbl = CType(MyBase.Tables("問題スライドtbl"),問題スライドtblDataTable)
        If (initTable = true) Then
            If (Not (Me.table問題スライドtbl) Is Nothing) Then
                Me.table問題スライドtbl.InitVars
            End If
        End If
        Me.table問題エリアtbl = CType(MyBase.Tables("問題エリアtbl"),問題エリアtblDataTable)
        If (initTable = true) Then
            If (Not (Me.table問題エリアtbl) Is Nothing) Then
                Me.table問題エリアtbl.InitVars
            End If
        End If
        Me.table関連問題tbl = CType(MyBase.Tables("関連問題tbl"),関連問題tblDataTable)
        If (initTable = true) Then
            If (Not (Me.table関連問題tbl) Is Nothing) Then
                Me.table関連問題tbl.InitVars
            End If
        End If
        Me.relation学習分野tbl_問題tbl = Me.Relations("学習分野tbl_問題tbl")
        Me.relation問題tbl_設問tbl = Me.Relations("問題tbl_設問tbl")
        Me.relation評価スキルtbl_評価タスクtbl = Me.Relations("評価スキルtbl_評価タスクtbl")
        Me.relation問題tbl_問題スライドtbl = Me.Relations("問題tbl_問題スライドtbl")
        Me.relation問題スライドtbl_問題エリアtbl = Me.Relations("問題スライドtbl_問題エリアtbl")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DataSetQuestion"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DataSetQuestion.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.table問題tbl = New 問題tblDataTable()
        MyBase.Tables.Add(Me.table問題tbl)
        Me.table学習分野tbl = New 学習分野tblDataTable()
        MyBase.Tables.Add(Me.table学習分野tbl)
        Me.table設問tbl = New 設問tblDataTable()
        MyBase.Tables.Add(Me.table設問tbl)
        Me.table評価スキルtbl = New 評価スキルtblDataTable()
        MyBase.Tables.Add(Me.table評価スキルtbl)
        Me.table評価タスクtbl = New 評価タスクtblDataTable()
        MyBase.Tables.Add(Me.table評価タスクtbl)
        Me.table評価判定tbl = New 評価判定tblDataTable()
        MyBase.Tables.Add(Me.table評価判定tbl)
        Me.table設問基準tbl = New 設問基準tblDataTable()
        MyBase.Tables.Add(Me.table設問基準tbl)
        Me.table設問設定tbl = New 設問設定tblDataTable()
        MyBase.Tables.Add(Me.table設問設定tbl)
        Me.table問題スライドtbl = New 問題スライドtblDataTable()
        MyBase.Tables.Add(Me.table問題スライドtbl)
        Me.table問題エリアtbl = New 問題エリアtblDataTable()
        MyBase.Tables.Add(Me.table問題エリアtbl)
        Me.table関連問題tbl = New 関連問題tblDataTable()
        MyBase.Tables.Add(Me.table関連問題tbl)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("学習分野tbl_問題tbl", New Global.System.Data.DataColumn() {Me.table学習分野tbl.学習分野IDColumn}, New Global.System.Data.DataColumn() {Me.table問題tbl.学習分野IDColumn})
        Me.table問題tbl.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("問題tbl_設問tbl", New Global.System.Data.DataColumn() {Me.table問題tbl.問題IDColumn}, New Global.System.Data.DataColumn() {Me.table設問tbl.問題IDColumn})
        Me.table設問tbl.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("評価スキルtbl_評価タスクtbl", New Global.System.Data.DataColumn() {Me.table評価スキルtbl.評価スキルIDColumn}, New Global.System.Data.DataColumn() {Me.table評価タスクtbl.評価スキルIDColumn})
        Me.table評価タスクtbl.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("問題tbl_問題スライドtbl", New Global.System.Data.DataColumn() {Me.table問題tbl.問題IDColumn}, New Global.System.Data.DataColumn() {Me.table問題スライドtbl.問題IDColumn})
        Me.table問題スライドtbl.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("問題スライドtbl_問題エリアtbl", New Global.System.Data.DataColumn() {Me.table問題スライドtbl.問題IDColumn, Me.table問題スライドtbl.問題スライドIDColumn}, New Global.System.Data.DataColumn() {Me.table問題エリアtbl.問題IDColumn, Me.table問題エリアtbl.問題スライドIDColumn})
        Me.table問題エリアtbl.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relation学習分野tbl_問題tbl = New Global.System.Data.DataRelation("学習分野tbl_問題tbl", New Global.System.Data.DataColumn() {Me.table学習分野tbl.学習分野IDColumn}, New Global.System.Data.DataColumn() {Me.table問題tbl.学習分野IDColumn}, false)
        Me.Relations.Add(Me.relation学習分野tbl_問題tbl)
        Me.relation問題tbl_設問tbl = New Global.System.Data.DataRelation("問題tbl_設問tbl", New Global.System.Data.DataColumn() {Me.table問題tbl.問題IDColumn}, New Global.System.Data.DataColumn() {Me.table設問tbl.問題IDColumn}, false)
        Me.Relations.Add(Me.relation問題tbl_設問tbl)
        Me.relation評価スキルtbl_評価タスクtbl = New Global.System.Data.DataRelation("評価スキルtbl_評価タスクtbl", New Global.System.Data.DataColumn() {Me.table評価スキルtbl.評価スキルIDColumn}, New Global.System.Data.DataColumn() {Me.table評価タスクtbl.評価スキルIDColumn}, false)
        Me.Relations.Add(Me.relation評価スキルtbl_評価タスクtbl)
        Me.relation問題tbl_問題スライドtbl = New Global.System.Data.DataRelation("問題tbl_問題スライドtbl", New Global.System.Data.DataColumn() {Me.table問題tbl.問題IDColumn}, New Global.System.Data.DataColumn() {Me.table問題スライドtbl.問題IDColumn}, false)
        Me.Relations.Add(Me.relation問題tbl_問題スライドtbl)
        Me.relation問題スライドtbl_問題エリアtbl = New Global.System.Data.DataRelation("問題スライドtbl_問題エリアtbl", New Global.System.Data.DataColumn() {Me.table問題スライドtbl.問題IDColumn, Me.table問題スライドtbl.問題スライドIDColumn}, New Global.System.Data.DataColumn() {Me.table問題エリアtbl.問題IDColumn, Me.table問題エリアtbl.問題スライドIDColumn}, false)
        Me.Relations.Add(Me.relation問題スライドtbl_問題エリアtbl)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize問題tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize学習分野tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize設問tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize評価スキルtbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize評価タスクtbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize評価判定tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize設問基準tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize設問設定tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize問題スライドtbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize問題エリアtbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize関連問題tbl() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
