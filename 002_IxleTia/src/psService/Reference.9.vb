' Defines five serializable data types that a client and a service exchange. Two are condition
' types, UserCondition2 and UserCondition, and three are data types that each carry 利用者ID and 科目ID
' alongside their other values. Each type keeps private backing fields and exposes them through
' data-member properties, which the contract serializer reads and writes. Every setter raises
' PropertyChanged only when the stored value changes. An ExtensionDataObject on each type keeps
' undeclared elements alive across a read-then-write round trip. The types share no state and need
' no call order.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization

Namespace psService
    
    ''' <summary>
    ''' The serializer writes and matches on the contract Name and namespace, not on the VB class
    ''' name. Renaming the class is therefore harmless on the wire, but editing Name or the
    ''' namespace string stops the service's element from mapping onto this type. Serializable also
    ''' allows field-based formatter serialization, and DebuggerStepThrough makes the debugger step
    ''' over these members.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UserCondition2", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class UserCondition2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension bag out of field-based formatter output. The contract
        ''' serializer carries it only through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a field-based formatter read a stream that lacks this field without
        ''' failing. When the field is missing, it keeps its default, 0 here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SkipField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TakeField As Integer
        
        ''' <summary>
        ''' Nullable, so an absent or nil コースID reads back as Nothing rather than 0. It is the only
        ''' member that UserCondition2 has and UserCondition lacks.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者ログインIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学部名Field As String
        
        ''' <summary>
        ''' On read, the contract serializer stores any element it does not recognise here, and on
        ''' write it emits that element again. A payload carrying extra members therefore keeps them
        ''' when this object is sent back. Browsable(false) hides the property from designers and
        ''' property grids, and no change notification is raised for it.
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
        ''' No data member sets Order, so the serializer writes members sorted by name rather than
        ''' in declaration order; here that gives Skip, Take, コースID, 利用者ログインID, 利用者名, 学部名. No member
        ''' is marked required either, so a missing element leaves its field at the default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Skip() As Integer
            Get
                Return Me.SkipField
            End Get
            Set
                ' Integer.Equals compares values, so assigning the current value again returns
                ' without an event. For example, assigning 10 over 0 stores 10 and raises "Skip".
                ' There is no range check: zero and negative values are stored and sent as given.
                If (Me.SkipField.Equals(value) <> true) Then
                    Me.SkipField = value
                    Me.RaisePropertyChanged("Skip")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Take() As Integer
            Get
                Return Me.TakeField
            End Get
            Set
                ' Uses the same value-equality guard as Skip. Take likewise accepts any Integer,
                ' including 0 or a negative number, without validation.
                If (Me.TakeField.Equals(value) <> true) Then
                    Me.TakeField = value
                    Me.RaisePropertyChanged("Take")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースID() As System.Nullable(Of Integer)
            Get
                Return Me.コースIDField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and compares contents when
                ' both hold values. Nothing over Nothing raises nothing, 3 over Nothing stores 3
                ' and raises, and Nothing over 3 clears the value and raises.
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ログインID() As String
            Get
                Return Me.利用者ログインIDField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning the very same
                ' instance, or Nothing over Nothing, is skipped. A different String instance with
                ' identical characters still replaces the field and raises the event, so handlers
                ' may see a notification even when the text is unchanged.
                If (Object.ReferenceEquals(Me.利用者ログインIDField, value) <> true) Then
                    Me.利用者ログインIDField = value
                    Me.RaisePropertyChanged("利用者ログインID")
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
        Public Property 学部名() As String
            Get
                Return Me.学部名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.学部名Field, value) <> true) Then
                    Me.学部名Field = value
                    Me.RaisePropertyChanged("学部名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' All setters of this class route through here. The argument must match the property name
        ''' exactly, including its non-ASCII characters, because listeners match on that string; a
        ''' misspelt name leaves them showing the old value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field that VB declares behind the
            ' PropertyChanged event. Copying it into a local before the null test means that a
            ' handler removed on another thread between the test and the call cannot turn the
            ' invocation into a null reference.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' A newly created instance has no subscribers, so property writes made while the
            ' serializer fills it in raise nothing.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Has the same shape as UserCondition2 minus コースID, but the two are separate declarations with
    ''' no shared base. A change to a common member must be repeated in each type to keep both in
    ''' step with their contracts.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UserCondition", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class UserCondition
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SkipField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private TakeField As Integer
        
        ''' <summary>
        ''' Absent and explicitly nil elements both leave this field Nothing, so the two cases
        ''' cannot be told apart after deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者ログインIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学部名Field As String
        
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
        Public Property Skip() As Integer
            Get
                Return Me.SkipField
            End Get
            Set
                ' An unchanged Integer produces no notification, so a listener that waits for
                ' "Skip" will not fire when the same value is assigned twice.
                If (Me.SkipField.Equals(value) <> true) Then
                    Me.SkipField = value
                    Me.RaisePropertyChanged("Skip")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Take() As Integer
            Get
                Return Me.TakeField
            End Get
            Set
                If (Me.TakeField.Equals(value) <> true) Then
                    Me.TakeField = value
                    Me.RaisePropertyChanged("Take")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ログインID() As String
            Get
                Return Me.利用者ログインIDField
            End Get
            Set
                ' Uses reference comparison as in UserCondition2, so assigning freshly built but
                ' equal text still raises "利用者ログインID".
                If (Object.ReferenceEquals(Me.利用者ログインIDField, value) <> true) Then
                    Me.利用者ログインIDField = value
                    Me.RaisePropertyChanged("利用者ログインID")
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
        Public Property 学部名() As String
            Get
                Return Me.学部名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.学部名Field, value) <> true) Then
                    Me.学部名Field = value
                    Me.RaisePropertyChanged("学部名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Uses the same local-copy pattern as UserCondition2, for the same thread-safety
            ' reason; this class's subscribers are kept separately from that one's.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Apart from its two strings, every member is a value type, and none of its integers or its
    ''' Date is nullable. An element the service omits therefore reads back as 0, or as Date's
    ''' default, and cannot be told apart from a real value of that kind. 学習ログポイントサマリー differs here
    ''' by using nullable members.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="学習時間データ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class 学習時間データ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリアField As Integer
        
        ''' <summary>
        ''' スクールID is free text with no length or format check and is Nothing when absent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        ''' <summary>
        ''' Stored as an Integer, so values above Int32.MaxValue cannot be represented. VB Integer
        ''' addition past that limit throws OverflowException unless overflow checks are turned off
        ''' for the project.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習時間_累計_秒Field As Integer
        
        ''' <summary>
        ''' Date is a value type, so this field is never Nothing. An absent element leaves Date's
        ''' default value in place.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習開始時刻Field As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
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
        Public Property クリア() As Integer
            Get
                Return Me.クリアField
            End Get
            Set
                ' Uses value comparison, so reassigning the same クリア value is silently ignored.
                If (Me.クリアField.Equals(value) <> true) Then
                    Me.クリアField = value
                    Me.RaisePropertyChanged("クリア")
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
        Public Property 利用者ID() As Integer
            Get
                Return Me.利用者IDField
            End Get
            Set
                ' A plain Integer, so an omitted 利用者ID arrives as 0, not as a missing marker.
                If (Me.利用者IDField.Equals(value) <> true) Then
                    Me.利用者IDField = value
                    Me.RaisePropertyChanged("利用者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習時間_累計_秒() As Integer
            Get
                Return Me.学習時間_累計_秒Field
            End Get
            Set
                If (Me.学習時間_累計_秒Field.Equals(value) <> true) Then
                    Me.学習時間_累計_秒Field = value
                    Me.RaisePropertyChanged("学習時間_累計_秒")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習開始時刻() As Date
            Get
                Return Me.学習開始時刻Field
            End Get
            Set
                ' Date.Equals compares tick counts only and ignores Kind. Assigning a value with
                ' the same ticks but a different Kind (Utc over Local, say) therefore neither
                ' stores it nor raises the event, and the old Kind is kept.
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
                ' String comparison is by reference, so an equal-but-distinct 科目ID string still
                ' triggers a store and a notification.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Nearly every member is Nullable, so a partially filled instance is representable and a
    ''' missing or nil value reads back as Nothing instead of 0. Only 利用者ID and 学習科目ログID are plain
    ''' Integers, and they default to 0 when absent. The log- and summary-prefixed members are
    ''' independent fields; nothing in this class derives one from another.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="学習ログポイントサマリー", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class 学習ログポイントサマリー
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private logクリアField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private logボーナスポイントField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private log習熟度AField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private log習熟度BField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private summaryAField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private summaryBField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private summaryクリアField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private summaryボーナスポイントField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' One of only two non-nullable numeric members in this class, so an omitted 利用者ID becomes
        ''' 0 here while the nullable members become Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習科目ログIDField As Integer
        
        ''' <summary>
        ''' Nullable here, whereas 学習時間データ holds a plain Date under the same name. Converting one to
        ''' the other needs a HasValue check, because reading .Value on Nothing throws
        ''' InvalidOperationException.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習開始時刻Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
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
        Public Property logクリア() As System.Nullable(Of Integer)
            Get
                Return Me.logクリアField
            End Get
            Set
                ' With Nullable, 0 and Nothing are distinct values. Assigning Nothing over 0
                ' stores Nothing and raises "logクリア", and assigning 0 over Nothing raises as well.
                If (Me.logクリアField.Equals(value) <> true) Then
                    Me.logクリアField = value
                    Me.RaisePropertyChanged("logクリア")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property logボーナスポイント() As System.Nullable(Of Integer)
            Get
                Return Me.logボーナスポイントField
            End Get
            Set
                If (Me.logボーナスポイントField.Equals(value) <> true) Then
                    Me.logボーナスポイントField = value
                    Me.RaisePropertyChanged("logボーナスポイント")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property log習熟度A() As System.Nullable(Of Integer)
            Get
                Return Me.log習熟度AField
            End Get
            Set
                If (Me.log習熟度AField.Equals(value) <> true) Then
                    Me.log習熟度AField = value
                    Me.RaisePropertyChanged("log習熟度A")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property log習熟度B() As System.Nullable(Of Integer)
            Get
                Return Me.log習熟度BField
            End Get
            Set
                If (Me.log習熟度BField.Equals(value) <> true) Then
                    Me.log習熟度BField = value
                    Me.RaisePropertyChanged("log習熟度B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property summaryA() As System.Nullable(Of Integer)
            Get
                Return Me.summaryAField
            End Get
            Set
                ' Only a real change raises: 5 over 5 is skipped, while 5 over Nothing stores 5
                ' and raises "summaryA".
                If (Me.summaryAField.Equals(value) <> true) Then
                    Me.summaryAField = value
                    Me.RaisePropertyChanged("summaryA")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property summaryB() As System.Nullable(Of Integer)
            Get
                Return Me.summaryBField
            End Get
            Set
                If (Me.summaryBField.Equals(value) <> true) Then
                    Me.summaryBField = value
                    Me.RaisePropertyChanged("summaryB")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property summaryクリア() As System.Nullable(Of Integer)
            Get
                Return Me.summaryクリアField
            End Get
            Set
                If (Me.summaryクリアField.Equals(value) <> true) Then
                    Me.summaryクリアField = value
                    Me.RaisePropertyChanged("summaryクリア")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property summaryボーナスポイント() As System.Nullable(Of Integer)
            Get
                Return Me.summaryボーナスポイントField
            End Get
            Set
                If (Me.summaryボーナスポイントField.Equals(value) <> true) Then
                    Me.summaryボーナスポイントField = value
                    Me.RaisePropertyChanged("summaryボーナスポイント")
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
        Public Property 学習科目ログID() As Integer
            Get
                Return Me.学習科目ログIDField
            End Get
            Set
                ' An unchanged 学習科目ログID is ignored; any different Integer, including 0 or a
                ' negative one, is stored without checks.
                If (Me.学習科目ログIDField.Equals(value) <> true) Then
                    Me.学習科目ログIDField = value
                    Me.RaisePropertyChanged("学習科目ログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習開始時刻() As System.Nullable(Of Date)
            Get
                Return Me.学習開始時刻Field
            End Get
            Set
                ' Two Nothing values compare equal. When both sides hold a Date, the comparison
                ' uses ticks only, as with a plain Date, so a Kind-only difference is not treated
                ' as a change.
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
                ' Uses reference comparison like the other string setters, so notifications follow
                ' instance identity rather than text equality.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Uses the same snapshot-then-invoke pattern as the other types, so concurrent
            ' unsubscription cannot cause a null call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' A small data type holding two Integer members, A and B, together with 利用者ID and 科目ID. With
    ''' no Order set, members are written sorted by name: A, B, 利用者ID, 科目ID. None of its values is
    ''' nullable, so omitted numbers arrive as 0.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="習熟度データ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class 習熟度データ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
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
        Public Property A() As Integer
            Get
                Return Me.AField
            End Get
            Set
                ' Integer equality guard: assigning 7 over 7 raises nothing, while 7 over 0 stores
                ' 7 and raises "A". No range is enforced.
                If (Me.AField.Equals(value) <> true) Then
                    Me.AField = value
                    Me.RaisePropertyChanged("A")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B() As Integer
            Get
                Return Me.BField
            End Get
            Set
                ' B has the same behaviour as A: value-compared, unbounded, and 0 when the element
                ' is absent.
                If (Me.BField.Equals(value) <> true) Then
                    Me.BField = value
                    Me.RaisePropertyChanged("B")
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
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Uses reference comparison, so a new String with the same characters still
                ' replaces the field and raises "科目ID".
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The event's backing delegate is read once into a local so that the null test and the
            ' call see the same handler list.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
