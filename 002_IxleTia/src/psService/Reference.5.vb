' Carries five record shapes (ダイレクトリンクログ, PS利用済, 判定ログ, InfomationOfMail and 学習科目ログ) between this
' program and a service, using DataContractSerializer and the XML contract names and namespace
' fixed in each class's attributes. Every class follows the same pattern: private backing fields
' hold the values, public properties marked DataMember expose them to the serializer, and each
' setter raises PropertyChanged only when the new value differs from the stored one. Each class
' also keeps an ExtensionData slot, so that members the service sends but this contract does not
' declare are kept for a later send. The classes share no state and need no call order; they are
' plain holders filled by the serializer or by caller code.
Option Strict On
Option Explicit On


Namespace psService
    
    ''' <summary>
    ''' The DataContract Name and Namespace, not the VB class name, decide the XML element this type
    ''' maps to, so renaming the class is harmless on the wire while changing either attribute value
    ''' stops it matching what the service sends. Serializable also allows the object to be
    ''' serialized by formatters that walk fields rather than DataMember properties, which is why
    ''' the fields carry their own attributes. DebuggerStepThrough makes the debugger step over
    ''' these accessors rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ダイレクトリンクログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class ダイレクトリンクログ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members from an incoming message that match no DataMember here;
        ''' DataContractSerializer fills it on read and writes it back on send, so a round trip does
        ''' not lose them. NonSerialized keeps this object out of field-based serialization, where
        ''' it would not be meaningful.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization succeed when a stream lacks this field,
        ''' leaving it at its default (Nothing for String) instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ウェブサイトField As String
        
        ''' <summary>
        ''' A plain Integer, so it can never be Nothing: a message that omits it or a freshly
        ''' created object both read back as 0, which cannot be told apart from a real ID of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ダイレクトリンクログIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ダイレクトリンク区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As String
        
        ''' <summary>
        ''' Nullable so that a missing or cleared date is Nothing rather than a default Date value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 日時Field As Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids and similar designers;
        ''' Overridable lets a subclass intercept how unknown members are kept.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each DataMember property has no Name argument, so its wire name is the property name
        ''' exactly as written; renaming the property changes the XML element name and breaks
        ''' matching with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ウェブサイト() As String
            Get
                Return Me.ウェブサイトField
            End Get
            Set
                ' Compares by reference, not by text: assigning a different String instance with
                ' the same characters still counts as a change and raises the event, while
                ' assigning the very same instance, or Nothing over Nothing, raises nothing.
                If (Object.ReferenceEquals(Me.ウェブサイトField, value) <> true) Then
                    Me.ウェブサイトField = value
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' the property back sees the new value.
                    Me.RaisePropertyChanged("ウェブサイト")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ダイレクトリンクログID() As Integer
            Get
                Return Me.ダイレクトリンクログIDField
            End Get
            Set
                ' Integer.Equals compares by value, so setting 5 when the field already holds 5
                ' neither assigns nor raises the event.
                If (Me.ダイレクトリンクログIDField.Equals(value) <> true) Then
                    Me.ダイレクトリンクログIDField = value
                    Me.RaisePropertyChanged("ダイレクトリンクログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ダイレクトリンク区分() As String
            Get
                Return Me.ダイレクトリンク区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.ダイレクトリンク区分Field, value) <> true) Then
                    Me.ダイレクトリンク区分Field = value
                    Me.RaisePropertyChanged("ダイレクトリンク区分")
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
        
        ''' <summary>
        ''' Here 問題ID is a String, while the 判定ログ contract declares a member of the same name as
        ''' Integer; with Option Strict On, moving a value between the two needs an explicit
        ''' conversion.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題ID() As String
            Get
                Return Me.問題IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.問題IDField, value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 日時() As Nullable(Of Date)
            Get
                Return Me.日時Field
            End Get
            Set
                ' Nullable(Of Date).Equals treats two Nothing values as equal and otherwise
                ' compares the dates; for example Nothing to Nothing raises nothing, Nothing to a
                ' date raises, and a date to the same date raises nothing.
                If (Me.日時Field.Equals(value) <> true) Then
                    Me.日時Field = value
                    Me.RaisePropertyChanged("日時")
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
        
        ''' <summary>
        ''' Listeners such as data bindings subscribe here; VB keeps the subscriber list in the
        ''' hidden PropertyChangedEvent field that RaisePropertyChanged reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in this class; Protected so a subclass can raise notifications
        ''' for the properties it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local first means a listener removed on another thread
            ' between the test and the call cannot leave a Nothing delegate to be invoked.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the notification is skipped, so
            ' setters work the same whether or not anything is listening.
            If (Not (handler) Is Nothing) Then
                ' The sender is this instance, and the argument is the property's own name as a
                ' string literal; renaming a property without changing this literal makes bindings
                ' miss the change.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Same contract namespace as the other classes here but a separate contract name; it uses the
    ''' same change-notification and extension-data pattern as the class above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PS利用済", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class PS利用済
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' PS利用権ID may be Nothing, while PS利用済ID below is a plain Integer that defaults to 0 when
        ''' absent; callers must check HasValue before using the nullable one.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PS利用権IDField As Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PS利用済IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用日Field As Nullable(Of Date)
        
        ''' <summary>
        ''' Nullable count: Nothing means no value was given, which differs from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用済数Field As Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者管理者IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者管理者区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 新規継続区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者名Field As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PS利用権ID() As Nullable(Of Integer)
            Get
                Return Me.PS利用権IDField
            End Get
            Set
                ' For Nullable(Of Integer), Equals treats Nothing and Nothing as equal and
                ' compares values otherwise; for example changing from Nothing to 0 raises the
                ' event, and 3 to 3 does not.
                If (Me.PS利用権IDField.Equals(value) <> true) Then
                    Me.PS利用権IDField = value
                    Me.RaisePropertyChanged("PS利用権ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PS利用済ID() As Integer
            Get
                Return Me.PS利用済IDField
            End Get
            Set
                ' Value comparison on a plain Integer, so only a different number triggers
                ' assignment and notification.
                If (Me.PS利用済IDField.Equals(value) <> true) Then
                    Me.PS利用済IDField = value
                    Me.RaisePropertyChanged("PS利用済ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用日() As Nullable(Of Date)
            Get
                Return Me.利用日Field
            End Get
            Set
                If (Me.利用日Field.Equals(value) <> true) Then
                    Me.利用日Field = value
                    Me.RaisePropertyChanged("利用日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用済数() As Nullable(Of Integer)
            Get
                Return Me.利用済数Field
            End Get
            Set
                If (Me.利用済数Field.Equals(value) <> true) Then
                    Me.利用済数Field = value
                    Me.RaisePropertyChanged("利用済数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者管理者ID() As String
            Get
                Return Me.利用者管理者IDField
            End Get
            Set
                ' Reference comparison again, so an equal but separately built string still raises
                ' PropertyChanged; handlers should tolerate repeat notifications carrying the same
                ' text.
                If (Object.ReferenceEquals(Me.利用者管理者IDField, value) <> true) Then
                    Me.利用者管理者IDField = value
                    Me.RaisePropertyChanged("利用者管理者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者管理者区分() As String
            Get
                Return Me.利用者管理者区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者管理者区分Field, value) <> true) Then
                    Me.利用者管理者区分Field = value
                    Me.RaisePropertyChanged("利用者管理者区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 新規継続区分() As String
            Get
                Return Me.新規継続区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.新規継続区分Field, value) <> true) Then
                    Me.新規継続区分Field = value
                    Me.RaisePropertyChanged("新規継続区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者名() As String
            Get
                Return Me.管理者名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.管理者名Field, value) <> true) Then
                    Me.管理者名Field = value
                    Me.RaisePropertyChanged("管理者名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as every other class here: copy the handler to a local, then invoke it only
        ''' if listeners exist.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract for 判定ログ records; all of its members are optional on the wire, and the two Integer
    ''' members default to 0 when missing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="判定ログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 判定ログ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 判定時刻Field As Nullable(Of Date)
        
        ''' <summary>
        ''' A three-state value: True, False or Nothing, where Nothing means no 判定結果 was recorded
        ''' rather than False.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 判定結果Field As Nullable(Of Boolean)
        
        ''' <summary>
        ''' Plain Integer IDs: unlike the Nullable ones in 学習科目ログ, they cannot express "no value",
        ''' so 0 stands in when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度Field As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 判定時刻() As Nullable(Of Date)
            Get
                Return Me.判定時刻Field
            End Get
            Set
                ' Nullable(Of Date) comparison: two Nothing values count as equal and do not
                ' notify.
                If (Me.判定時刻Field.Equals(value) <> true) Then
                    Me.判定時刻Field = value
                    Me.RaisePropertyChanged("判定時刻")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 判定結果() As Nullable(Of Boolean)
            Get
                Return Me.判定結果Field
            End Get
            Set
                ' For Nullable(Of Boolean), moving from Nothing to False counts as a change and
                ' raises the event, and False to False does not.
                If (Me.判定結果Field.Equals(value) <> true) Then
                    Me.判定結果Field = value
                    Me.RaisePropertyChanged("判定結果")
                End If
            End Set
        End Property
        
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
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
                ' Here 問題ID is numeric, so comparison is by value; the String version in
                ' ダイレクトリンクログ compares by reference instead.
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
                ' String comparison by reference, as in the other contracts.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度() As String
            Get
                Return Me.習熟度Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.習熟度Field, value) <> true) Then
                    Me.習熟度Field = value
                    Me.RaisePropertyChanged("習熟度")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' No listeners means no event and no allocation of event arguments.
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract for mail data: recipient lists are String arrays, and SendTime is a plain Date, the
    ''' only non-nullable date in these classes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="InfomationOfMail", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class InfomationOfMail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Bcc, Cc and To_ are arrays whose Nothing state is distinct from an empty array; code
        ''' reading them must handle both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BccField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CcField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DisplayNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FromField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MemoField As String
        
        ''' <summary>
        ''' Not nullable, so an unset or omitted SendTime holds Date's default value rather than
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendTimeField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        ''' <summary>
        ''' The trailing underscore is part of the name, and since To_ carries no DataMember Name,
        ''' the wire element is To_ as well.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private To_Field() As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Bcc() As String()
            Get
                Return Me.BccField
            End Get
            Set
                ' Arrays are compared by reference: replacing an element inside the current array
                ' changes the data without raising PropertyChanged, and only assigning a different
                ' array instance notifies listeners.
                If (Object.ReferenceEquals(Me.BccField, value) <> true) Then
                    Me.BccField = value
                    ' The event names the property Bcc, not the field, matching what a binding
                    ' observes.
                    Me.RaisePropertyChanged("Bcc")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.BodyField, value) <> true) Then
                    Me.BodyField = value
                    Me.RaisePropertyChanged("Body")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Cc() As String()
            Get
                Return Me.CcField
            End Get
            Set
                ' Same array rule as Bcc: editing Cc's elements in place is silent, assigning a
                ' new array raises the event.
                If (Object.ReferenceEquals(Me.CcField, value) <> true) Then
                    Me.CcField = value
                    Me.RaisePropertyChanged("Cc")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DisplayName() As String
            Get
                Return Me.DisplayNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DisplayNameField, value) <> true) Then
                    Me.DisplayNameField = value
                    Me.RaisePropertyChanged("DisplayName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property From() As String
            Get
                Return Me.FromField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FromField, value) <> true) Then
                    Me.FromField = value
                    Me.RaisePropertyChanged("From")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Memo() As String
            Get
                Return Me.MemoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MemoField, value) <> true) Then
                    Me.MemoField = value
                    Me.RaisePropertyChanged("Memo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SendTime() As Date
            Get
                Return Me.SendTimeField
            End Get
            Set
                ' Date.Equals compares by value, so assigning the same date and time again neither
                ' stores nor notifies.
                If (Me.SendTimeField.Equals(value) <> true) Then
                    Me.SendTimeField = value
                    Me.RaisePropertyChanged("SendTime")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Subject() As String
            Get
                Return Me.SubjectField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property To_() As String()
            Get
                Return Me.To_Field
            End Get
            Set
                ' Assigning the same To_ array again raises nothing; building a new array, even
                ' with identical addresses, raises the event.
                If (Object.ReferenceEquals(Me.To_Field, value) <> true) Then
                    Me.To_Field = value
                    ' The notification name keeps the underscore so it matches the property
                    ' exactly.
                    Me.RaisePropertyChanged("To_")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Contract for 学習科目ログ; apart from the ID, every numeric member is Nullable, and it alone nests
    ''' another contract type, 利用者.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="学習科目ログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 学習科目ログ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nullable counters such as クリア and ボーナスポイント keep Nothing apart from 0, so callers summing
        ''' them must decide how Nothing counts.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリアField As Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナスポイントField As Nullable(Of Integer)
        
        ''' <summary>
        ''' Holds a nested 利用者 object serialized inside this record; nothing in this class keeps it
        ''' consistent with 利用者IDField, so the two can disagree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As 利用者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題数Field As Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習時間_秒Field As Nullable(Of Integer)
        
        ''' <summary>
        ''' The only non-nullable number in this class; it reads 0 when the message omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習科目ログIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習開始時刻Field As Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' 習熟度A and 習熟度B are separate Nullable integers; either may be Nothing independently of the
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度AField As Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度BField As Nullable(Of Integer)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Overridable Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クリア() As Nullable(Of Integer)
            Get
                Return Me.クリアField
            End Get
            Set
                If (Me.クリアField.Equals(value) <> true) Then
                    Me.クリアField = value
                    Me.RaisePropertyChanged("クリア")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ボーナスポイント() As Nullable(Of Integer)
            Get
                Return Me.ボーナスポイントField
            End Get
            Set
                If (Me.ボーナスポイントField.Equals(value) <> true) Then
                    Me.ボーナスポイントField = value
                    Me.RaisePropertyChanged("ボーナスポイント")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this property replaces the reference to the nested object; changes made to the
        ''' properties of the same 利用者 instance raise events on that object, not on this one.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者() As 利用者
            Get
                Return Me.利用者Field
            End Get
            Set
                ' Reference comparison: assigning the same 利用者 instance again is silent, while a
                ' different instance notifies even if its contents match.
                If (Object.ReferenceEquals(Me.利用者Field, value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As Nullable(Of Integer)
            Get
                Return Me.利用者IDField
            End Get
            Set
                ' Nothing to Nothing is no change here; Nothing to any number, including 0, is a
                ' change and raises the event.
                If (Me.利用者IDField.Equals(value) <> true) Then
                    Me.利用者IDField = value
                    Me.RaisePropertyChanged("利用者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題数() As Nullable(Of Integer)
            Get
                Return Me.問題数Field
            End Get
            Set
                If (Me.問題数Field.Equals(value) <> true) Then
                    Me.問題数Field = value
                    Me.RaisePropertyChanged("問題数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習時間_秒() As Nullable(Of Integer)
            Get
                Return Me.学習時間_秒Field
            End Get
            Set
                ' Nullable comparison: re-setting the same number of seconds does not raise the
                ' event.
                If (Me.学習時間_秒Field.Equals(value) <> true) Then
                    Me.学習時間_秒Field = value
                    Me.RaisePropertyChanged("学習時間_秒")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習科目ログID() As Integer
            Get
                Return Me.学習科目ログIDField
            End Get
            Set
                ' Plain Integer comparison, so 0 to 0 on a new object raises nothing.
                If (Me.学習科目ログIDField.Equals(value) <> true) Then
                    Me.学習科目ログIDField = value
                    Me.RaisePropertyChanged("学習科目ログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習開始時刻() As Nullable(Of Date)
            Get
                Return Me.学習開始時刻Field
            End Get
            Set
                ' Two Nothing values count as equal, as in every Nullable(Of Date) setter here.
                If (Me.学習開始時刻Field.Equals(value) <> true) Then
                    Me.学習開始時刻Field = value
                    Me.RaisePropertyChanged("学習開始時刻")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Reference comparison on the String, as in the other 科目ID setters.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度A() As Nullable(Of Integer)
            Get
                Return Me.習熟度AField
            End Get
            Set
                If (Me.習熟度AField.Equals(value) <> true) Then
                    Me.習熟度AField = value
                    Me.RaisePropertyChanged("習熟度A")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度B() As Nullable(Of Integer)
            Get
                Return Me.習熟度BField
            End Get
            Set
                ' Changes to 習熟度B notify separately from 習熟度A; a caller setting both gets two
                ' events, one per property.
                If (Me.習熟度BField.Equals(value) <> true) Then
                    Me.習熟度BField = value
                    Me.RaisePropertyChanged("習熟度B")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Identical in behavior to the other RaisePropertyChanged methods; each class keeps its
        ''' own copy because they share no base class beyond Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
