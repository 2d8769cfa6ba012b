' Defines the data contracts exchanged with a cloud service. シリアル carries a serial number's
' licence count, flags, issue date and price, and links to a 製品 and a 販売先. Each of those holds an
' array of シリアル, so a received graph can point both ways. Every contract keeps incoming members it
' doesn't declare in ExtensionData so they survive a round trip. Every data member's setter raises
' PropertyChanged only when the stored value changes. The fixed Name and namespace in each
' DataContract attribute, not the class name, decide how the types match the service's messages,
' so renaming a class leaves the wire format unchanged.
Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="シリアル", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class シリアル
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps this out of binary serialization; the DataContract serializer fills
        ''' and reads it through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization of data that lacks this field succeed, leaving
        ''' the field at its default; every field below carries the same attribute.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ProductIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クラウドField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアルNOField As String
        
        ''' <summary>
        ''' Unlike the other numeric members this one isn't nullable, so an absent value reads as 0
        ''' rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアル管理NOField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ライセンス数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 使用不可Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 発行日Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The 製品 contract carries its own シリアル array, so serial and product refer to each other's
        ''' types and a graph may contain cycles.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品Field As 製品
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品IDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Replacing an element inside this array bypasses the setter and raises no
        ''' PropertyChanged; only assigning a different array does.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証Field() As 認証
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売価格Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売先Field As 販売先
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売先IDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids; the serializer uses it to hold and
        ''' write back members this contract doesn't declare.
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
        Public Property ProductID() As String
            Get
                Return Me.ProductIDField
            End Get
            Set
                ' ReferenceEquals compares string instances, not text. Assigning an equal string
                ' held in a different instance still stores it and raises PropertyChanged.
                ' Assigning the same instance, or Nothing over Nothing, does nothing.
                If (Object.ReferenceEquals(Me.ProductIDField, value) <> true) Then
                    Me.ProductIDField = value
                    Me.RaisePropertyChanged("ProductID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クラウド() As System.Nullable(Of Boolean)
            Get
                Return Me.クラウドField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' underlying values. For example, Nothing to True raises the event, but True to
                ' True does not.
                If (Me.クラウドField.Equals(value) <> true) Then
                    Me.クラウドField = value
                    Me.RaisePropertyChanged("クラウド")
                End If
            End Set
        End Property
        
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
        Public Property シリアル管理NO() As Integer
            Get
                Return Me.シリアル管理NOField
            End Get
            Set
                ' Integer.Equals compares values, so setting 5 when the field already holds 5
                ' leaves everything unchanged and silent.
                If (Me.シリアル管理NOField.Equals(value) <> true) Then
                    Me.シリアル管理NOField = value
                    Me.RaisePropertyChanged("シリアル管理NO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ライセンス数() As System.Nullable(Of Integer)
            Get
                Return Me.ライセンス数Field
            End Get
            Set
                ' Nothing over Nothing is a no-op, while Nothing to 0 counts as a change and
                ' raises the event.
                If (Me.ライセンス数Field.Equals(value) <> true) Then
                    Me.ライセンス数Field = value
                    Me.RaisePropertyChanged("ライセンス数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 使用不可() As System.Nullable(Of Boolean)
            Get
                Return Me.使用不可Field
            End Get
            Set
                If (Me.使用不可Field.Equals(value) <> true) Then
                    Me.使用不可Field = value
                    Me.RaisePropertyChanged("使用不可")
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
        Public Property 発行日() As System.Nullable(Of Date)
            Get
                Return Me.発行日Field
            End Get
            Set
                ' DateTime equality compares ticks only, so a new value that differs solely in
                ' Kind is treated as unchanged and is not stored.
                If (Me.発行日Field.Equals(value) <> true) Then
                    Me.発行日Field = value
                    Me.RaisePropertyChanged("発行日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 製品() As 製品
            Get
                Return Me.製品Field
            End Get
            Set
                ' Only reference identity is checked, so a different product object with the same
                ' 製品ID still replaces the field and raises the event.
                If (Object.ReferenceEquals(Me.製品Field, value) <> true) Then
                    Me.製品Field = value
                    Me.RaisePropertyChanged("製品")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 製品ID() As System.Nullable(Of Integer)
            Get
                Return Me.製品IDField
            End Get
            Set
                ' Nothing in either setter keeps this ID in step with the 製品 object's own 製品ID;
                ' the two are stored independently.
                If (Me.製品IDField.Equals(value) <> true) Then
                    Me.製品IDField = value
                    Me.RaisePropertyChanged("製品ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証() As 認証()
            Get
                Return Me.認証Field
            End Get
            Set
                ' A new array with the same elements is a different reference, so assigning it
                ' raises the event.
                If (Object.ReferenceEquals(Me.認証Field, value) <> true) Then
                    Me.認証Field = value
                    Me.RaisePropertyChanged("認証")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 販売価格() As System.Nullable(Of Integer)
            Get
                Return Me.販売価格Field
            End Get
            Set
                If (Me.販売価格Field.Equals(value) <> true) Then
                    Me.販売価格Field = value
                    Me.RaisePropertyChanged("販売価格")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 販売先() As 販売先
            Get
                Return Me.販売先Field
            End Get
            Set
                ' As with 製品, reference identity decides, and the separate 販売先ID member is not
                ' updated when this object changes.
                If (Object.ReferenceEquals(Me.販売先Field, value) <> true) Then
                    Me.販売先Field = value
                    Me.RaisePropertyChanged("販売先")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 販売先ID() As System.Nullable(Of Integer)
            Get
                Return Me.販売先IDField
            End Get
            Set
                If (Me.販売先IDField.Equals(value) <> true) Then
                    Me.販売先IDField = value
                    Me.RaisePropertyChanged("販売先ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers receive the name each setter passes, which matches the property's own name,
        ''' so bindings can refresh just that member.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed between the check and
            ' the call can't lead to invoking Nothing. PropertyChangedEvent is the backing field
            ' VB creates for the event.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="製品", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class 製品
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nothing here sets each element's 製品 back to this object; any back-link exists only as
        ''' the data was received.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアルField() As シリアル
        
        ''' <summary>
        ''' A plain Integer, so a product received without an ID reads as 0 rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品名Field As String
        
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
        Public Property シリアル() As シリアル()
            Get
                Return Me.シリアルField
            End Get
            Set
                ' The array reference is compared, so changing an element in place raises no
                ' notification.
                If (Object.ReferenceEquals(Me.シリアルField, value) <> true) Then
                    Me.シリアルField = value
                    Me.RaisePropertyChanged("シリアル")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 製品ID() As Integer
            Get
                Return Me.製品IDField
            End Get
            Set
                ' This class raises the event through its own RaisePropertyChanged, so a
                ' subscriber on a シリアル does not hear changes to the product it links to.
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
                ' An equal name held in a different string instance still counts as a change here.
                If (Object.ReferenceEquals(Me.製品名Field, value) <> true) Then
                    Me.製品名Field = value
                    Me.RaisePropertyChanged("製品名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners attach per instance; a product shared by several serials notifies once per
        ''' change, whatever serials point to it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Takes the same local-copy step as the other contracts before invoking handlers.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="販売先", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class 販売先
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Mirrors 製品.シリアル: the serials linked to this sale destination, with no setter logic tying
        ''' each serial's 販売先 back here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアルField() As シリアル
        
        ''' <summary>
        ''' Not nullable, unlike シリアル.販売先ID, so a missing value becomes 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売先IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売先名Field As String
        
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
        Public Property シリアル() As シリアル()
            Get
                Return Me.シリアルField
            End Get
            Set
                ' Reassigning the same array instance is silent, even after its elements were
                ' changed.
                If (Object.ReferenceEquals(Me.シリアルField, value) <> true) Then
                    Me.シリアルField = value
                    Me.RaisePropertyChanged("シリアル")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 販売先ID() As Integer
            Get
                Return Me.販売先IDField
            End Get
            Set
                ' Value comparison means writing the same ID again raises nothing.
                If (Me.販売先IDField.Equals(value) <> true) Then
                    Me.販売先IDField = value
                    Me.RaisePropertyChanged("販売先ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 販売先名() As String
            Get
                Return Me.販売先名Field
            End Get
            Set
                ' String instances, not contents, are compared, as in the other string setters.
                If (Object.ReferenceEquals(Me.販売先名Field, value) <> true) Then
                    Me.販売先名Field = value
                    Me.RaisePropertyChanged("販売先名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged so UI bindings update when a received destination is
        ''' edited.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy guards against the handler list becoming Nothing after the check.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
