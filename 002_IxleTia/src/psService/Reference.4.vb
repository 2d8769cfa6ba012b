' Defines four serializable data-contract classes whose instances carry record values between a
' WCF client and its service and report changes to their data members to listeners. In each class
' a private backing field sits behind a public DataMember property, and DataContractSerializer
' reads and writes the wire members through those properties, so the property names are the member
' names on the wire. Each setter compares the incoming value with the stored one, stores it only
' when they differ, and then calls the class's own RaisePropertyChanged to raise
' INotifyPropertyChanged.PropertyChanged with the property's name. Members that arrive without a
' matching property are held in ExtensionData and written back out on the next serialization. The
' classes share no state with each other and need no particular call order.
Imports System.Runtime.Serialization

Namespace psService
    
    ''' <summary>
    ''' The Name and Namespace given to DataContractAttribute, not the VB class name or namespace,
    ''' identify this type on the wire, so they must match the service's contract exactly. Renaming
    ''' the class is harmless, but changing either attribute value stops the serializer from
    ''' matching incoming data to this type. DebuggerStepThrough makes the debugger step over these
    ''' accessors rather than into them. SerializableAttribute also lets the runtime formatters
    ''' serialize the fields directly, which is what the OptionalField and NonSerialized markers
    ''' below act on.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PerchaseCheckLogData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class PerchaseCheckLogData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized so the runtime formatters enabled by SerializableAttribute skip it.
        ''' DataContractSerializer fills and reads it only through the ExtensionData property. It is
        ''' Nothing on a new instance until a deserialization stores something in it.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a runtime formatter deserialize older data that lacks this field
        ''' without throwing. The field then keeps its type's default: Nothing for String, 0 for
        ''' Integer, Date.MinValue for Date. DataContractSerializer does not consult this attribute;
        ''' for it, a member absent from the XML likewise leaves the default in place because no
        ''' DataMember here is marked IsRequired.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartitionKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RowKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアルNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアル管理NOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール名Field As String
        
        ''' <summary>
        ''' An Integer defaults to 0, so a record whose 利用者ID member was absent on the wire and one
        ''' that carried an explicit 0 read back identically.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品名Field As String
        
        ''' <summary>
        ''' A non-nullable Date, so an absent 購入チェック日 member reads back as Date.MinValue (midnight
        ''' of 1 January in year 1) with Kind Unspecified rather than as a missing value; callers
        ''' have to test for that value themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 購入チェック日Field As Date
        
        ''' <summary>
        ''' During deserialization DataContractSerializer stores any members it has no property for
        ''' in this object, and during serialization it writes them back. A record received from a
        ''' newer contract can therefore pass through this type and be sent on without losing those
        ''' members. The setter assigns directly, with no equality check and no PropertyChanged.
        ''' BrowsableAttribute(false) keeps it out of property grids and designers.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name argument the wire member name is the property name, and with no Order
        ''' argument the serializer emits members in alphabetical order by name. The ASCII-named
        ''' members therefore come before the Japanese-named ones regardless of their order in this
        ''' file. Renaming a property changes the contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartitionKey() As String
            Get
                Return Me.PartitionKeyField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning Nothing over
                ' Nothing, or the very same instance again, raises nothing. A different String
                ' instance holding the same text, such as a freshly built "A" over a stored "A",
                ' counts as a change: it is stored and the event is raised.
                If (Object.ReferenceEquals(Me.PartitionKeyField, value) <> true) Then
                    Me.PartitionKeyField = value
                    ' Raised only after the field is updated, so a handler reading PartitionKey
                    ' sees the new value. Handlers run synchronously on the setter's thread before
                    ' the setter returns.
                    Me.RaisePropertyChanged("PartitionKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProductID() As String
            Get
                Return Me.ProductIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ProductIDField, value) <> true) Then
                    Me.ProductIDField = value
                    Me.RaisePropertyChanged("ProductID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RowKey() As String
            Get
                Return Me.RowKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RowKeyField, value) <> true) Then
                    Me.RowKeyField = value
                    Me.RaisePropertyChanged("RowKey")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The property name is used verbatim as the XML element name, including its non-ASCII
        ''' characters, so both ends must spell it with exactly the same code points.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property シリアルNO() As String
            Get
                Return Me.シリアルNOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.シリアルNOField, value) <> true) Then
                    Me.シリアルNOField = value
                    Me.RaisePropertyChanged("シリアルNO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property シリアル管理NO() As String
            Get
                Return Me.シリアル管理NOField
            End Get
            Set
                If (Object.ReferenceEquals(Me.シリアル管理NOField, value) <> true) Then
                    Me.シリアル管理NOField = value
                    Me.RaisePropertyChanged("シリアル管理NO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクール名() As String
            Get
                Return Me.スクール名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクール名Field, value) <> true) Then
                    Me.スクール名Field = value
                    Me.RaisePropertyChanged("スクール名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer.Equals compares by value. On a new instance the field is 0, so assigning 0
        ''' raises nothing, while assigning 5 stores it and raises PropertyChanged once with
        ''' "利用者ID". Assigning 5 again raises nothing. No range check is made, so negative values
        ''' are stored as given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As Integer
            Get
                Return Me.利用者IDField
            End Get
            Set
                If (Me.利用者IDField.Equals(value) <> true) Then
                    Me.利用者IDField = value
                    Me.RaisePropertyChanged("利用者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者名() As String
            Get
                Return Me.利用者名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者名Field, value) <> true) Then
                    Me.利用者名Field = value
                    Me.RaisePropertyChanged("利用者名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 製品ID() As Integer
            Get
                Return Me.製品IDField
            End Get
            Set
                If (Me.製品IDField.Equals(value) <> true) Then
                    Me.製品IDField = value
                    Me.RaisePropertyChanged("製品ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 製品名() As String
            Get
                Return Me.製品名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.製品名Field, value) <> true) Then
                    Me.製品名Field = value
                    Me.RaisePropertyChanged("製品名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 購入チェック日() As Date
            Get
                Return Me.購入チェック日Field
            End Get
            Set
                ' Date.Equals compares only Ticks and ignores Kind. If the field holds 10:00 with
                ' Kind Local and a value with the same Ticks but Kind Utc is assigned, the values
                ' count as equal. The setter then neither stores the new value nor raises the
                ' event, and the field keeps Kind Local.
                If (Me.購入チェック日Field.Equals(value) <> true) Then
                    Me.購入チェック日Field = value
                    Me.RaisePropertyChanged("購入チェック日")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly. Handlers attach with AddHandler, and any
        ''' INotifyPropertyChanged consumer such as a data-binding engine subscribes through the
        ''' interface.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every DataMember setter in this class calls this with its own property name, written as
        ''' a string literal. Renaming a property without updating its literal would make listeners
        ''' receive a name that no longer matches any property. Being Protected, a derived class can
        ''' also raise the event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means a handler removed on another thread
            ' between the test and the call cannot leave a Nothing delegate to be invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' No handlers is the normal case for an instance the serializer has just created, so
            ' setters run during deserialization complete without raising anything.
            If (Not (propertyChanged) Is Nothing) Then
                ' A new PropertyChangedEventArgs is built on every call. The sender is always this
                ' instance, so one handler can serve many records by inspecting the sender.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Uses the same contract namespace as the other classes in this file, with WorkerLogData as
    ''' its wire name. Its members mix Integer and String values and carry no behaviour beyond
    ''' storage and change notification.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="WorkerLogData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class WorkerLogData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeploymentIdField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EventIdField As Integer
        
        ''' <summary>
        ''' Kept as text rather than a number. The setter's comparison is by reference, and nothing
        ''' here parses or checks the format, so any numeric use needs a conversion in the caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EventTickCountField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LevelField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MessageField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartitionKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PidField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RoleField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RoleInstanceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RowKeyField As String
        
        ''' <summary>
        ''' Also a String rather than a Date. Any conversion to a point in time, along with handling
        ''' of text that does not parse, is left to the code that reads the property.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TimestampField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DeploymentId() As String
            Get
                Return Me.DeploymentIdField
            End Get
            Set
                ' No setter in this class validates its input. Nothing and an empty string are
                ' both accepted, and switching between them counts as a change, because the two
                ' are different references.
                If (Object.ReferenceEquals(Me.DeploymentIdField, value) <> true) Then
                    Me.DeploymentIdField = value
                    Me.RaisePropertyChanged("DeploymentId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EventId() As Integer
            Get
                Return Me.EventIdField
            End Get
            Set
                If (Me.EventIdField.Equals(value) <> true) Then
                    Me.EventIdField = value
                    Me.RaisePropertyChanged("EventId")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property EventTickCount() As String
            Get
                Return Me.EventTickCountField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EventTickCountField, value) <> true) Then
                    Me.EventTickCountField = value
                    Me.RaisePropertyChanged("EventTickCount")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Level() As Integer
            Get
                Return Me.LevelField
            End Get
            Set
                ' Level is an unrestricted Integer. Any value, including negatives, is stored as
                ' given, and only a value differing from the current one raises PropertyChanged.
                If (Me.LevelField.Equals(value) <> true) Then
                    Me.LevelField = value
                    Me.RaisePropertyChanged("Level")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Message() As String
            Get
                Return Me.MessageField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MessageField, value) <> true) Then
                    Me.MessageField = value
                    Me.RaisePropertyChanged("Message")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartitionKey() As String
            Get
                Return Me.PartitionKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartitionKeyField, value) <> true) Then
                    Me.PartitionKeyField = value
                    Me.RaisePropertyChanged("PartitionKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Pid() As Integer
            Get
                Return Me.PidField
            End Get
            Set
                ' Pid starts at 0 on a new instance. Setting 0 therefore raises no event until
                ' some other value has been stored first.
                If (Me.PidField.Equals(value) <> true) Then
                    Me.PidField = value
                    Me.RaisePropertyChanged("Pid")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Role() As String
            Get
                Return Me.RoleField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RoleField, value) <> true) Then
                    Me.RoleField = value
                    Me.RaisePropertyChanged("Role")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RoleInstance() As String
            Get
                Return Me.RoleInstanceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RoleInstanceField, value) <> true) Then
                    Me.RoleInstanceField = value
                    Me.RaisePropertyChanged("RoleInstance")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RowKey() As String
            Get
                Return Me.RowKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RowKeyField, value) <> true) Then
                    Me.RowKeyField = value
                    Me.RaisePropertyChanged("RowKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Timestamp() As String
            Get
                Return Me.TimestampField
            End Get
            Set
                ' Same reference test as the other String setters. Re-assigning identical text
                ' from a newly read source still raises PropertyChanged for Timestamp.
                If (Object.ReferenceEquals(Me.TimestampField, value) <> true) Then
                    Me.TimestampField = value
                    Me.RaisePropertyChanged("Timestamp")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local-copy pattern as in the other classes. Each class holds its own event
            ' field and its own copy of this method, so listeners attached to one record never
            ' hear changes on another.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' CouponData shares the contract namespace used throughout this file, and its wire name is
    ''' fixed by the Name argument. It differs from the other classes by mixing Boolean, Integer,
    ''' String and nullable Date members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CouponData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class CouponData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PartitionKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RowKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クーポンIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール科目Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メールアドレスField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        ''' <summary>
        ''' Nullable(Of Date), so a coupon whose 利用日 member is absent or explicitly null reads back
        ''' as Nothing. Contrast the non-nullable Date in PerchaseCheckLogData, which falls back to
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用日Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' A Boolean defaults to False, so an absent 利用済 member and an explicit False cannot be
        ''' told apart after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用済Field As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者登録区分Field As Integer
        
        ''' <summary>
        ''' An unrestricted Integer with default 0. The class applies no lower or upper bound to the
        ''' values stored here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 契約日数Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 担当者名Field As String
        
        ''' <summary>
        ''' Nullable like 利用日, so Nothing means no value was present. HasValue must be checked
        ''' before reading .Value, which throws InvalidOperationException on Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 発行日Field As System.Nullable(Of Date)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PartitionKey() As String
            Get
                Return Me.PartitionKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PartitionKeyField, value) <> true) Then
                    Me.PartitionKeyField = value
                    Me.RaisePropertyChanged("PartitionKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RowKey() As String
            Get
                Return Me.RowKeyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RowKeyField, value) <> true) Then
                    Me.RowKeyField = value
                    Me.RaisePropertyChanged("RowKey")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クーポンID() As String
            Get
                Return Me.クーポンIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.クーポンIDField, value) <> true) Then
                    Me.クーポンIDField = value
                    Me.RaisePropertyChanged("クーポンID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクール名() As String
            Get
                Return Me.スクール名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクール名Field, value) <> true) Then
                    Me.スクール名Field = value
                    Me.RaisePropertyChanged("スクール名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクール科目() As String
            Get
                Return Me.スクール科目Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクール科目Field, value) <> true) Then
                    Me.スクール科目Field = value
                    Me.RaisePropertyChanged("スクール科目")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メールアドレス() As String
            Get
                Return Me.メールアドレスField
            End Get
            Set
                If (Object.ReferenceEquals(Me.メールアドレスField, value) <> true) Then
                    Me.メールアドレスField = value
                    Me.RaisePropertyChanged("メールアドレス")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 備考() As String
            Get
                Return Me.備考Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.備考Field, value) <> true) Then
                    Me.備考Field = value
                    Me.RaisePropertyChanged("備考")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用日() As System.Nullable(Of Date)
            Get
                Return Me.利用日Field
            End Get
            Set
                ' Nullable(Of Date).Equals treats two Nothings as equal and Nothing against a date
                ' as unequal. Assigning Nothing to a fresh instance therefore raises nothing,
                ' while assigning a date raises the event once. With both sides holding dates,
                ' only Ticks are compared, so a value differing only in Kind is not stored.
                If (Me.利用日Field.Equals(value) <> true) Then
                    Me.利用日Field = value
                    Me.RaisePropertyChanged("利用日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用済() As Boolean
            Get
                Return Me.利用済Field
            End Get
            Set
                ' Boolean value comparison: only a flip between True and False stores the value
                ' and raises PropertyChanged for 利用済.
                If (Me.利用済Field.Equals(value) <> true) Then
                    Me.利用済Field = value
                    Me.RaisePropertyChanged("利用済")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者登録区分() As Integer
            Get
                Return Me.利用者登録区分Field
            End Get
            Set
                If (Me.利用者登録区分Field.Equals(value) <> true) Then
                    Me.利用者登録区分Field = value
                    Me.RaisePropertyChanged("利用者登録区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 契約日数() As Integer
            Get
                Return Me.契約日数Field
            End Get
            Set
                ' Same value test as the other Integer setters. Writing the current number again,
                ' for example 30 over 30, does nothing.
                If (Me.契約日数Field.Equals(value) <> true) Then
                    Me.契約日数Field = value
                    Me.RaisePropertyChanged("契約日数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 担当者名() As String
            Get
                Return Me.担当者名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.担当者名Field, value) <> true) Then
                    Me.担当者名Field = value
                    Me.RaisePropertyChanged("担当者名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 発行日() As System.Nullable(Of Date)
            Get
                Return Me.発行日Field
            End Get
            Set
                ' Identical null and Kind rules to the 利用日 setter. Clearing an already empty 発行日
                ' is a no-op.
                If (Me.発行日Field.Equals(value) <> true) Then
                    Me.発行日Field = value
                    Me.RaisePropertyChanged("発行日")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event field is read once into a local so the null test and the invocation act on
            ' the same delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' The wire name contains non-ASCII characters and matches the class name. Both ends must agree
    ''' on it character for character, or the serializer cannot map the data to this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="Azure時刻検証", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class Azure時刻検証
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The only non-nullable member in this class. A missing ID deserializes as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IDField As Integer
        
        ''' <summary>
        ''' Each of the six Date members is Nullable and appears as a _Client and _WCF pair. The
        ''' class reads no clock itself; it only stores whatever values callers assign and carries
        ''' them across the wire.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NowToLocalTime_ClientField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NowToLocalTime_WCFField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NowToUniversalTime_ClientField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NowToUniversalTime_WCFField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Now_ClientField As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Now_WCFField As System.Nullable(Of Date)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ID() As Integer
            Get
                Return Me.IDField
            End Get
            Set
                If (Me.IDField.Equals(value) <> true) Then
                    Me.IDField = value
                    Me.RaisePropertyChanged("ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NowToLocalTime_Client() As System.Nullable(Of Date)
            Get
                Return Me.NowToLocalTime_ClientField
            End Get
            Set
                ' Because Date comparison ignores Kind, a value with the same Ticks as the stored
                ' one is neither stored nor reported, even if it is Utc where the stored one is
                ' Local. A pair written this way keeps its original Kind, which matters when the
                ' local and universal readings are later compared.
                If (Me.NowToLocalTime_ClientField.Equals(value) <> true) Then
                    Me.NowToLocalTime_ClientField = value
                    Me.RaisePropertyChanged("NowToLocalTime_Client")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NowToLocalTime_WCF() As System.Nullable(Of Date)
            Get
                Return Me.NowToLocalTime_WCFField
            End Get
            Set
                If (Me.NowToLocalTime_WCFField.Equals(value) <> true) Then
                    Me.NowToLocalTime_WCFField = value
                    Me.RaisePropertyChanged("NowToLocalTime_WCF")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NowToUniversalTime_Client() As System.Nullable(Of Date)
            Get
                Return Me.NowToUniversalTime_ClientField
            End Get
            Set
                If (Me.NowToUniversalTime_ClientField.Equals(value) <> true) Then
                    Me.NowToUniversalTime_ClientField = value
                    Me.RaisePropertyChanged("NowToUniversalTime_Client")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property NowToUniversalTime_WCF() As System.Nullable(Of Date)
            Get
                Return Me.NowToUniversalTime_WCFField
            End Get
            Set
                If (Me.NowToUniversalTime_WCFField.Equals(value) <> true) Then
                    Me.NowToUniversalTime_WCFField = value
                    Me.RaisePropertyChanged("NowToUniversalTime_WCF")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Now_Client() As System.Nullable(Of Date)
            Get
                Return Me.Now_ClientField
            End Get
            Set
                ' Nothing over Nothing raises no event. A first real date stores and raises
                ' PropertyChanged for Now_Client.
                If (Me.Now_ClientField.Equals(value) <> true) Then
                    Me.Now_ClientField = value
                    Me.RaisePropertyChanged("Now_Client")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Now_WCF() As System.Nullable(Of Date)
            Get
                Return Me.Now_WCFField
            End Get
            Set
                ' Same nullable rules as the other members. Nothing here compares the _WCF value
                ' with its _Client counterpart; any such comparison is left to the caller.
                If (Me.Now_WCFField.Equals(value) <> true) Then
                    Me.Now_WCFField = value
                    Me.RaisePropertyChanged("Now_WCF")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each instance has its own subscriber list. Serializing the object with
        ''' DataContractSerializer does not carry subscribers along, since only DataMember
        ''' properties and ExtensionData go on the wire.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is read before testing, so it is invoked only if it was non-Nothing at
            ' the moment of the read.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run inline, so an exception thrown by a handler propagates out through
                ' the setter that triggered it, after the new value has already been stored.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
