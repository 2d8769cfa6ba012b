' Six classes here are data contracts that carry records between a WCF service and this client
' under one shared schema namespace. DataContractSerializer matches wire elements by each
' contract's Name and that namespace, not by the .NET class name. Each class keeps its state in
' private backing fields and exposes them through DataMember properties, which the serializer
' reads and writes. Every setter that stores a new value raises PropertyChanged, and every class
' keeps an ExtensionData slot so that unknown elements survive a read-then-write round trip. The
' classes do not reference one another, and the string and integer ID members are plain values
' with no link enforced between them.
Option Strict On
Option Explicit On


Namespace psService
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them. The
    ''' wire name comes from the DataContract Name and Namespace, so both must stay equal to the
    ''' service side's contract; changing either stops instances from matching. Serializable also
    ''' lets the runtime formatters persist an instance, and on that path the fields, not the
    ''' properties, are what get written.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="スキルチェックアンケート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class スキルチェックアンケート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the unknown-element store out of the Serializable formatter path.
        ''' Only DataContractSerializer fills and reads it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter stream that lacks this field still deserialize, and the
        ''' field then keeps its default: Nothing for strings and 0 for plain Integers. This
        ''' attribute affects only the Serializable path, because for the data contract each
        ''' DataMember here is already optional by default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProgramVersionField As String
        
        ''' <summary>
        ''' Unlike the counts and times below, this ID is a plain Integer, so an absent or unset ID
        ''' reads as 0 and cannot be told apart from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スキルチェックアンケートIDField As Integer
        
        ''' <summary>
        ''' Because this is Nullable(Of Integer), the count can be missing: a null wire value or no
        ''' element at all leaves HasValue False instead of turning it into 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 国立私立Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学年Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 文系理系Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 正答数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験実施回数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験実施時間_秒Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験時間_分Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験終了区分Field As String
        
        ''' <summary>
        ''' The two Date fields are nullable for the same reason, so a missing value stays Nothing
        ''' rather than becoming Date's default value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験終了時間Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験詳細ログField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験開始時間Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' On read, DataContractSerializer puts elements that match no DataMember into this slot,
        ''' and on write it emits them again. Extra data from a wider service contract is therefore
        ''' not lost when this object is sent back. Browsable(False) hides the slot from property
        ''' grids.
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
        ''' DataMember sits on the property, so the serializer goes through Get and Set, and each
        ''' deserialized value passes the change check below. No Order is given, so members are
        ''' written in ordinal alphabetical order, which puts ProgramVersion before the
        ''' Japanese-named members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ProgramVersion() As String
            Get
                Return Me.ProgramVersionField
            End Get
            Set
                ' Strings are compared by reference, not by text. Assigning the instance already
                ' held does nothing, but an equal string built separately, for example by
                ' concatenation, is stored and still raises PropertyChanged. Nothing over Nothing
                ' counts as unchanged.
                If (Object.ReferenceEquals(Me.ProgramVersionField, value) <> true) Then
                    Me.ProgramVersionField = value
                    Me.RaisePropertyChanged("ProgramVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スキルチェックアンケートID() As Integer
            Get
                Return Me.スキルチェックアンケートIDField
            End Get
            Set
                ' Value types use Equals, so writing the ID that is already stored, say 12 over
                ' 12, neither assigns nor notifies.
                If (Me.スキルチェックアンケートIDField.Equals(value) <> true) Then
                    Me.スキルチェックアンケートIDField = value
                    Me.RaisePropertyChanged("スキルチェックアンケートID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題数() As System.Nullable(Of Integer)
            Get
                Return Me.問題数Field
            End Get
            Set
                ' Nullable.Equals receives the new value boxed. Nothing over Nothing gives True
                ' and 10 over 10 gives True, so nothing happens. 10 over Nothing, or Nothing over
                ' 10, gives False, so the value is stored and 問題数 is announced.
                If (Me.問題数Field.Equals(value) <> true) Then
                    Me.問題数Field = value
                    Me.RaisePropertyChanged("問題数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 国立私立() As String
            Get
                Return Me.国立私立Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.国立私立Field, value) <> true) Then
                    Me.国立私立Field = value
                    Me.RaisePropertyChanged("国立私立")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学年() As String
            Get
                Return Me.学年Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.学年Field, value) <> true) Then
                    Me.学年Field = value
                    Me.RaisePropertyChanged("学年")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 文系理系() As String
            Get
                Return Me.文系理系Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.文系理系Field, value) <> true) Then
                    Me.文系理系Field = value
                    Me.RaisePropertyChanged("文系理系")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 正答数() As System.Nullable(Of Integer)
            Get
                Return Me.正答数Field
            End Get
            Set
                ' The same nullable check as 問題数 applies here. The two counts are set
                ' independently, and no setter relates 正答数 to 問題数.
                If (Me.正答数Field.Equals(value) <> true) Then
                    Me.正答数Field = value
                    Me.RaisePropertyChanged("正答数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験実施回数() As System.Nullable(Of Integer)
            Get
                Return Me.試験実施回数Field
            End Get
            Set
                If (Me.試験実施回数Field.Equals(value) <> true) Then
                    Me.試験実施回数Field = value
                    Me.RaisePropertyChanged("試験実施回数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験実施時間_秒() As System.Nullable(Of Integer)
            Get
                Return Me.試験実施時間_秒Field
            End Get
            Set
                ' 試験実施時間_秒 and 試験時間_分 are separate integers with no conversion between them, so
                ' setting one leaves the other unchanged.
                If (Me.試験実施時間_秒Field.Equals(value) <> true) Then
                    Me.試験実施時間_秒Field = value
                    Me.RaisePropertyChanged("試験実施時間_秒")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験時間_分() As System.Nullable(Of Integer)
            Get
                Return Me.試験時間_分Field
            End Get
            Set
                If (Me.試験時間_分Field.Equals(value) <> true) Then
                    Me.試験時間_分Field = value
                    Me.RaisePropertyChanged("試験時間_分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験終了区分() As String
            Get
                Return Me.試験終了区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.試験終了区分Field, value) <> true) Then
                    Me.試験終了区分Field = value
                    Me.RaisePropertyChanged("試験終了区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験終了時間() As System.Nullable(Of Date)
            Get
                Return Me.試験終了時間Field
            End Get
            Set
                ' Date equality compares ticks only and ignores Kind. A Utc value with the same
                ' ticks as the stored Local value therefore counts as unchanged: the old value
                ' keeps its old Kind and no event fires.
                If (Me.試験終了時間Field.Equals(value) <> true) Then
                    Me.試験終了時間Field = value
                    Me.RaisePropertyChanged("試験終了時間")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験詳細ログ() As String
            Get
                Return Me.試験詳細ログField
            End Get
            Set
                ' The log text is stored exactly as given, at any length. The setter neither trims
                ' nor validates it, and the whole string goes on the wire with the record.
                If (Object.ReferenceEquals(Me.試験詳細ログField, value) <> true) Then
                    Me.試験詳細ログField = value
                    Me.RaisePropertyChanged("試験詳細ログ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験開始時間() As System.Nullable(Of Date)
            Get
                Return Me.試験開始時間Field
            End Get
            Set
                If (Me.試験開始時間Field.Equals(value) <> true) Then
                    Me.試験開始時間Field = value
                    Me.RaisePropertyChanged("試験開始時間")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setters raise this event only after storing the value, so a handler that reads the
        ''' property sees the new value. DataContractSerializer builds instances without running
        ''' constructors and before any handler can be attached, so deserialization itself notifies
        ''' nobody.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters need no null check. The
        ''' name passed must match the property name exactly, because bindings filter on it.
        ''' Renaming a property means changing its string too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' グループ has the same contract shape as the first class and uses the same schema namespace.
    ''' グループID is an Integer here, while スクールID and 管理者ID are strings.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="グループ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class グループ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This store belongs to each instance and is kept out of the formatter path, as in the
        ''' first class.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' If a formatter stream was written before this field existed, グループID is left at 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private グループIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private グループ名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者IDField As String
        
        ''' <summary>
        ''' This slot holds any elements the service sends beyond グループ's four members, so they can
        ''' be written back unchanged.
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property グループID() As Integer
            Get
                Return Me.グループIDField
            End Get
            Set
                ' On a fresh instance, storing 0 raises nothing, because the field already holds
                ' 0.
                If (Me.グループIDField.Equals(value) <> true) Then
                    Me.グループIDField = value
                    Me.RaisePropertyChanged("グループID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property グループ名() As String
            Get
                Return Me.グループ名Field
            End Get
            Set
                ' Setting グループ名 to a different instance with the same text still notifies, because
                ' the check is by reference. Setting Nothing twice does not notify.
                If (Object.ReferenceEquals(Me.グループ名Field, value) <> true) Then
                    Me.グループ名Field = value
                    Me.RaisePropertyChanged("グループ名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                ' スクールID is a string in five of these classes. This setter compares references
                ' only, so matching those values across classes is left to callers using text
                ' equality.
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者ID() As String
            Get
                Return Me.管理者IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.管理者IDField, value) <> true) Then
                    Me.管理者IDField = value
                    Me.RaisePropertyChanged("管理者ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This raiser is Protected, so a derived class can also announce names of its own through
        ''' it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' グループスクール is the smallest contract here, with two string members and the extension slot.
    ''' Nothing requires either member, so both can arrive as Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="グループスクール", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class グループスクール
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール名Field As String
        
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
                ' An empty string and Nothing are different references, so switching スクール名 between
                ' them stores the value and notifies.
                If (Object.ReferenceEquals(Me.スクール名Field, value) <> true) Then
                    Me.スクール名Field = value
                    Me.RaisePropertyChanged("スクール名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' グループコース mixes two Integer members with two strings. Only the strings can arrive as Nothing;
    ''' absent integers read as 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="グループコース", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class グループコース
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コース名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        ''' <summary>
        ''' If the service omits 利用者数, the field stays 0, indistinguishable from a reported 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者数Field As Integer
        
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
        Public Property コースID() As Integer
            Get
                Return Me.コースIDField
            End Get
            Set
                ' A change from 3 to 4 stores 4 and announces コースID; writing 4 again does nothing.
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース名() As String
            Get
                Return Me.コース名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.コース名Field, value) <> true) Then
                    Me.コース名Field = value
                    Me.RaisePropertyChanged("コース名")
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
        Public Property 利用者数() As Integer
            Get
                Return Me.利用者数Field
            End Get
            Set
                ' There is no range check, so a negative count is stored and announced like any
                ' other change.
                If (Me.利用者数Field.Equals(value) <> true) Then
                    Me.利用者数Field = value
                    Me.RaisePropertyChanged("利用者数")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' 講座 and 単元 share one member layout: a string スクールID, an Integer ID and a string name. Their
    ''' contract names differ, so an element written as one will not deserialize as the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="講座", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 講座
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 講座IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 講座名Field As String
        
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
        Public Property 講座ID() As Integer
            Get
                Return Me.講座IDField
            End Get
            Set
                ' Any Integer is accepted, from Integer.MinValue to Integer.MaxValue, because
                ' nothing limits the ID range.
                If (Me.講座IDField.Equals(value) <> true) Then
                    Me.講座IDField = value
                    Me.RaisePropertyChanged("講座ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 講座名() As String
            Get
                Return Me.講座名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.講座名Field, value) <> true) Then
                    Me.講座名Field = value
                    Me.RaisePropertyChanged("講座名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Matching for 単元 rests only on its contract Name and the shared Namespace, not on its
    ''' identical layout with 講座.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="単元", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 単元
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 単元IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 単元名Field As String
        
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
        Public Property 単元ID() As Integer
            Get
                Return Me.単元IDField
            End Get
            Set
                ' Only a different number triggers notification here, for example 7 to 8.
                If (Me.単元IDField.Equals(value) <> true) Then
                    Me.単元IDField = value
                    Me.RaisePropertyChanged("単元ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 単元名() As String
            Get
                Return Me.単元名Field
            End Get
            Set
                ' Handlers run synchronously inside this setter, on the thread that set the
                ' property, and finish before the setter returns.
                If (Object.ReferenceEquals(Me.単元名Field, value) <> true) Then
                    Me.単元名Field = value
                    Me.RaisePropertyChanged("単元名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class declares its own event and raiser, and no base class beyond Object is shared.
        ''' Changing this copy therefore does not affect the other classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
