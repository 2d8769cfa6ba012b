' Declares data-contract classes that carry records to and from a WCF service, all in one XML
' namespace, so that DataContractSerializer can map message elements onto their properties. Each
' class keeps private backing fields, exposes them through properties marked DataMember, and
' raises PropertyChanged from a setter only when the new value differs from the stored one.
' Strings and object references are compared by identity, while Integer, Nullable(Of Integer),
' Nullable(Of Boolean) and Nullable(Of Date) values are compared by value. Every class also holds
' an ExtensionDataObject, so elements the contract does not declare survive a read followed by a
' write.
Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    ''' <summary>
    ''' The Name and Namespace in DataContractAttribute are the wire identity of this class and must
    ''' match what the service emits; changing either makes the serializer stop recognizing incoming
    ''' elements. DebuggerStepThrough makes the debugger step over these accessors.
    ''' SerializableAttribute separately allows formatter-based serialization of the fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="設問設定", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 設問設定
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds any XML members the service sends that this contract does not declare.
        ''' NonSerialized keeps it out of formatter-based serialization, so it round-trips only
        ''' through the data-contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this field
        ''' and leave it at its default instead of failing. The same attribute sits on every data
        ''' field below, so a missing string stays Nothing and a missing Integer stays 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArgmentsRemoveField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArgmentsSetupField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArgmentsSetupRemoveField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office設定IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        ''' <summary>
        ''' As an Integer this cannot express "absent"; a message without this element leaves it at
        ''' 0, the same as an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Holds a reference to a nested 設問 contract object, which is serialized inside this one
        ''' rather than as an ID.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問Field As 設問
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問設定IDField As Integer
        
        ''' <summary>
        ''' BrowsableAttribute(false) hides this property from property grids. The serializer writes
        ''' the stored extension data back out, so replacing or clearing it drops the unknown
        ''' elements from the next outgoing message.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' This setter never raises PropertyChanged, unlike the data properties, so binding
                ' code is not told when extension data changes.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMember without a Name uses the property name as the XML element name. Without an
        ''' Order, the serializer emits members in alphabetical order of these names, so renaming a
        ''' property changes both the wire name and the position.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArgmentsRemove() As String
            Get
                Return Me.ArgmentsRemoveField
            End Get
            Set
                ' The comparison is by reference, not by text: assigning a different String
                ' instance with the same characters still stores it and raises PropertyChanged,
                ' while assigning Nothing when the field is already Nothing raises nothing.
                If (Object.ReferenceEquals(Me.ArgmentsRemoveField, value) <> true) Then
                    Me.ArgmentsRemoveField = value
                    ' The string passed must equal the property name exactly, because binding
                    ' listeners match on it; renaming the property without updating this literal
                    ' leaves listeners unaware of changes.
                    Me.RaisePropertyChanged("ArgmentsRemove")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArgmentsSetup() As String
            Get
                Return Me.ArgmentsSetupField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArgmentsSetupField, value) <> true) Then
                    Me.ArgmentsSetupField = value
                    Me.RaisePropertyChanged("ArgmentsSetup")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ArgmentsSetupRemove() As String
            Get
                Return Me.ArgmentsSetupRemoveField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArgmentsSetupRemoveField, value) <> true) Then
                    Me.ArgmentsSetupRemoveField = value
                    Me.RaisePropertyChanged("ArgmentsSetupRemove")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office設定ID() As String
            Get
                Return Me.Office設定IDField
            End Get
            Set
                ' Like the other string setters, reassigning the very same instance is the only
                ' non-Nothing case that skips the event.
                If (Object.ReferenceEquals(Me.Office設定IDField, value) <> true) Then
                    Me.Office設定IDField = value
                    Me.RaisePropertyChanged("Office設定ID")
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
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
                ' Integer comparison is by value: if the field holds 5, setting 5 again does
                ' nothing, and setting 6 stores it and raises PropertyChanged once.
                If (Me.問題IDField.Equals(value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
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
        Public Property 設問() As 設問
            Get
                Return Me.設問Field
            End Get
            Set
                ' Identity check on the nested object: assigning a different 設問 instance with
                ' identical contents raises the event, and changing properties inside the held
                ' instance raises nothing on this object.
                If (Object.ReferenceEquals(Me.設問Field, value) <> true) Then
                    Me.設問Field = value
                    Me.RaisePropertyChanged("設問")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問ID() As Integer
            Get
                Return Me.設問IDField
            End Get
            Set
                ' Nothing here ties this integer to the 設問ID or any other value of the nested 設問
                ' object; both are set independently.
                If (Me.設問IDField.Equals(value) <> true) Then
                    Me.設問IDField = value
                    Me.RaisePropertyChanged("設問ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問設定ID() As Integer
            Get
                Return Me.設問設定IDField
            End Get
            Set
                ' Value comparison again; an explicit assignment of 0 on a fresh instance raises
                ' nothing, because the field already defaults to 0.
                If (Me.設問設定IDField.Equals(value) <> true) Then
                    Me.設問設定IDField = value
                    Me.RaisePropertyChanged("設問設定ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by every data-property setter in this class whenever a stored value changes,
        ''' including while the serializer fills a new instance through these setters.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Single notification path used by every setter here; it passes the class instance as the
        ''' sender and the given property name unchanged.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no handlers attached, VB's RaiseEvent does nothing, so setters are safe to call
            ' before any listener subscribes.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same serialization pattern as 設問設定, but under the contract name 評価スキル; its three members
    ''' pair a 科目ID string with an integer ID and a name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="評価スキル", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 評価スキル
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Stores unrecognized incoming elements for this contract, excluded from formatter-based
        ''' serialization as in the other classes.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Defaults to 0 when the element is missing from a message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価スキルIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価スキル名Field As String
        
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
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Identity comparison: re-assigning an equal string held in another instance still
                ' raises PropertyChanged for 科目ID.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価スキルID() As Integer
            Get
                Return Me.評価スキルIDField
            End Get
            Set
                ' Assigning the currently stored number is a no-op; any other value is stored and
                ' announced under the name 評価スキルID.
                If (Me.評価スキルIDField.Equals(value) <> true) Then
                    Me.評価スキルIDField = value
                    Me.RaisePropertyChanged("評価スキルID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価スキル名() As String
            Get
                Return Me.評価スキル名Field
            End Get
            Set
                ' Setting Nothing over a non-Nothing name stores Nothing and raises the event;
                ' setting Nothing over Nothing raises nothing.
                If (Object.ReferenceEquals(Me.評価スキル名Field, value) <> true) Then
                    Me.評価スキル名Field = value
                    Me.RaisePropertyChanged("評価スキル名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners receive one event per changed property; setting several properties in a row
        ''' produces one event each, in assignment order.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event arguments carry only the property name; listeners read the new value back
            ' from the sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern under the contract name 評価タスク; it carries an integer 評価スキルID alongside its own
    ''' ID and name, linking to a 評価スキル record by number only.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="評価タスク", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 評価タスク
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps undeclared elements from the service so they are written back unchanged.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Only the integer is held; nothing in this class checks that it matches the 評価スキルID of
        ''' any 評価スキル instance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価スキルIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価タスクIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価タスク名Field As String
        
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
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' String change detection here is by reference, as in every string property of
                ' this file.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価スキルID() As Integer
            Get
                Return Me.評価スキルIDField
            End Get
            Set
                ' Value comparison: if the field holds 3 and 3 is assigned, no event fires;
                ' assigning 4 fires one event named 評価スキルID.
                If (Me.評価スキルIDField.Equals(value) <> true) Then
                    Me.評価スキルIDField = value
                    Me.RaisePropertyChanged("評価スキルID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価タスクID() As Integer
            Get
                Return Me.評価タスクIDField
            End Get
            Set
                ' Defaults to 0 on a new or partially populated instance, and setting 0 then
                ' raises no event.
                If (Me.評価タスクIDField.Equals(value) <> true) Then
                    Me.評価タスクIDField = value
                    Me.RaisePropertyChanged("評価タスクID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価タスク名() As String
            Get
                Return Me.評価タスク名Field
            End Get
            Set
                ' A new string instance with the same text counts as a change and raises 評価タスク名.
                If (Object.ReferenceEquals(Me.評価タスク名Field, value) <> true) Then
                    Me.評価タスク名Field = value
                    Me.RaisePropertyChanged("評価タスク名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here also fire during deserialization if they are attached before the
        ''' serializer calls the setters, which only happens when the instance is prepared in
        ''' advance.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The class instance is always passed as the sender.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same pattern under the contract name 関連問題; it pairs a 関連元 問題ID and 科目ID with a 関連先 問題ID and
    ''' 科目ID, plus two free string members Arg1 and Arg2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="関連問題", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 関連問題
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Undeclared elements from the service are kept here and re-emitted on write.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Arg1 and Arg2 are plain strings with no format enforced by this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg2Field As String
        
        ''' <summary>
        ''' The 関連元 and 関連先 IDs are independent fields; nothing prevents both sides from holding the
        ''' same pair, and each side's integer defaults to 0 when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 関連元の問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 関連元の科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 関連先の問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 関連先の科目IDField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The getter returns the stored object itself, so callers share it with this
                ' instance.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Arg1() As String
            Get
                Return Me.Arg1Field
            End Get
            Set
                ' Identity comparison; assigning the same reference twice raises only the first
                ' time.
                If (Object.ReferenceEquals(Me.Arg1Field, value) <> true) Then
                    Me.Arg1Field = value
                    Me.RaisePropertyChanged("Arg1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Arg2() As String
            Get
                Return Me.Arg2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Arg2Field, value) <> true) Then
                    Me.Arg2Field = value
                    Me.RaisePropertyChanged("Arg2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 関連元の問題ID() As Integer
            Get
                Return Me.関連元の問題IDField
            End Get
            Set
                ' Value comparison on the integer; repeated identical assignments raise no event.
                If (Me.関連元の問題IDField.Equals(value) <> true) Then
                    Me.関連元の問題IDField = value
                    Me.RaisePropertyChanged("関連元の問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 関連元の科目ID() As String
            Get
                Return Me.関連元の科目IDField
            End Get
            Set
                ' 関連元の科目ID and 関連先の科目ID are compared and stored separately; setting one never
                ' touches the other.
                If (Object.ReferenceEquals(Me.関連元の科目IDField, value) <> true) Then
                    Me.関連元の科目IDField = value
                    Me.RaisePropertyChanged("関連元の科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 関連先の問題ID() As Integer
            Get
                Return Me.関連先の問題IDField
            End Get
            Set
                ' Setting this to 0 on a fresh instance raises nothing, since the default is
                ' already 0.
                If (Me.関連先の問題IDField.Equals(value) <> true) Then
                    Me.関連先の問題IDField = value
                    Me.RaisePropertyChanged("関連先の問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 関連先の科目ID() As String
            Get
                Return Me.関連先の科目IDField
            End Get
            Set
                ' As with the other string setters, a new instance holding the same text triggers
                ' a notification.
                If (Object.ReferenceEquals(Me.関連先の科目IDField, value) <> true) Then
                    Me.関連先の科目IDField = value
                    Me.RaisePropertyChanged("関連先の科目ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every data property of 関連問題 routes its change notification through this single event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Works the same as in the other classes: a no-op when no handler is attached.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="アップデート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class アップデート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class is Partial, so other declarations may add members to it; the field stores
        ''' undeclared incoming elements for the data-contract serializer only.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The only non-nullable numeric field of this class; it reads 0 when absent, while the
        ''' nullable fields below can represent "not supplied" as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデートIDField As Integer
        
        ''' <summary>
        ''' Nullable(Of Integer) keeps "no value" distinct from 0: an element sent as nil or omitted
        ''' leaves this as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデート区分Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nullable(Of Date) stores no value as Nothing instead of Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデート時刻Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデート概要Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデート詳細Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コンテナ名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スタッフコメントField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スタッフコメント詳細Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ブロブ名Field As String
        
        ''' <summary>
        ''' Each Nullable(Of Boolean) here has three states: True, False, and Nothing for no value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 準自動アップデートField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 自動アップデートField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 運用者Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 重要度Field As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The returned object is the one held here, not a copy, so changes made through it
                ' affect this instance.
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アップデートID() As Integer
            Get
                Return Me.アップデートIDField
            End Get
            Set
                ' Integer value comparison: setting the same ID again raises no event.
                If (Me.アップデートIDField.Equals(value) <> true) Then
                    Me.アップデートIDField = value
                    Me.RaisePropertyChanged("アップデートID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アップデート区分() As System.Nullable(Of Integer)
            Get
                Return Me.アップデート区分Field
            End Get
            Set
                ' Nullable.Equals treats two Nothing values as equal and Nothing as unequal to 0,
                ' so changing Nothing to 0 raises PropertyChanged, while setting Nothing again
                ' does not.
                If (Me.アップデート区分Field.Equals(value) <> true) Then
                    Me.アップデート区分Field = value
                    Me.RaisePropertyChanged("アップデート区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アップデート時刻() As System.Nullable(Of Date)
            Get
                Return Me.アップデート時刻Field
            End Get
            Set
                ' Nullable(Of Date).Equals compares the stored DateTime values, and DateTime
                ' equality compares ticks only, so assigning the same moment with a different Kind
                ' neither stores it nor raises an event.
                If (Me.アップデート時刻Field.Equals(value) <> true) Then
                    Me.アップデート時刻Field = value
                    Me.RaisePropertyChanged("アップデート時刻")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アップデート概要() As String
            Get
                Return Me.アップデート概要Field
            End Get
            Set
                ' Identity comparison: a new string with the same text is stored and announced.
                If (Object.ReferenceEquals(Me.アップデート概要Field, value) <> true) Then
                    Me.アップデート概要Field = value
                    Me.RaisePropertyChanged("アップデート概要")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アップデート詳細() As String
            Get
                Return Me.アップデート詳細Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.アップデート詳細Field, value) <> true) Then
                    Me.アップデート詳細Field = value
                    Me.RaisePropertyChanged("アップデート詳細")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コンテナ名() As String
            Get
                Return Me.コンテナ名Field
            End Get
            Set
                ' No validation of the text is done; any string, including an empty one, is stored
                ' as given.
                If (Object.ReferenceEquals(Me.コンテナ名Field, value) <> true) Then
                    Me.コンテナ名Field = value
                    Me.RaisePropertyChanged("コンテナ名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スタッフコメント() As String
            Get
                Return Me.スタッフコメントField
            End Get
            Set
                If (Object.ReferenceEquals(Me.スタッフコメントField, value) <> true) Then
                    Me.スタッフコメントField = value
                    Me.RaisePropertyChanged("スタッフコメント")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スタッフコメント詳細() As String
            Get
                Return Me.スタッフコメント詳細Field
            End Get
            Set
                ' Like スタッフコメント, this is a free string; the two are set and notified
                ' independently.
                If (Object.ReferenceEquals(Me.スタッフコメント詳細Field, value) <> true) Then
                    Me.スタッフコメント詳細Field = value
                    Me.RaisePropertyChanged("スタッフコメント詳細")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ブロブ名() As String
            Get
                Return Me.ブロブ名Field
            End Get
            Set
                ' Only a change of reference triggers the update and notification.
                If (Object.ReferenceEquals(Me.ブロブ名Field, value) <> true) Then
                    Me.ブロブ名Field = value
                    Me.RaisePropertyChanged("ブロブ名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者Field
            End Get
            Set
                ' Nothing to False raises an event, False to False does not, and True to Nothing
                ' raises one.
                If (Me.利用者Field.Equals(value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 準自動アップデート() As System.Nullable(Of Boolean)
            Get
                Return Me.準自動アップデートField
            End Get
            Set
                ' Same three-state comparison as the other Nullable(Of Boolean) setters, so
                ' Nothing and False are treated as different values.
                If (Me.準自動アップデートField.Equals(value) <> true) Then
                    Me.準自動アップデートField = value
                    Me.RaisePropertyChanged("準自動アップデート")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Like 科目ID in the other classes, compared by reference rather than by text.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者() As System.Nullable(Of Boolean)
            Get
                Return Me.管理者Field
            End Get
            Set
                ' A False that was explicitly set differs from Nothing, so code that needs the
                ' stored state must check HasValue rather than treating Nothing as False.
                If (Me.管理者Field.Equals(value) <> true) Then
                    Me.管理者Field = value
                    Me.RaisePropertyChanged("管理者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 自動アップデート() As System.Nullable(Of Boolean)
            Get
                Return Me.自動アップデートField
            End Get
            Set
                ' 自動アップデート and 準自動アップデート are separate fields; nothing here prevents both from
                ' being True at once.
                If (Me.自動アップデートField.Equals(value) <> true) Then
                    Me.自動アップデートField = value
                    Me.RaisePropertyChanged("自動アップデート")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 運用者() As System.Nullable(Of Boolean)
            Get
                Return Me.運用者Field
            End Get
            Set
                ' Value comparison through Nullable.Equals, as for the other flags.
                If (Me.運用者Field.Equals(value) <> true) Then
                    Me.運用者Field = value
                    Me.RaisePropertyChanged("運用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 重要度() As String
            Get
                Return Me.重要度Field
            End Get
            Set
                ' Stored as free text; the class places no restriction on its values.
                If (Object.ReferenceEquals(Me.重要度Field, value) <> true) Then
                    Me.重要度Field = value
                    Me.RaisePropertyChanged("重要度")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every data property of アップデート reports its changes through this event.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Creates new event arguments on every call; with no handlers attached, nothing
            ' happens.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
