' Four data-transfer classes describe records exchanged with a cloud service: an authentication
' record (認証), a question item with numeric statistics (アイテム), a download file entry (DLファイル) and
' an activation summary (ActivateInfo). Each class holds one private backing field per value and
' exposes it through a property that the data-contract serializer reads and writes by property
' name. Every data-member setter compares the incoming value with the stored one, stores it only
' when different, and then calls RaisePropertyChanged with the property's name, so bound listeners
' see one notification per effective change. Members that arrive from the service but are not
' declared here are parked in ExtensionData, so they survive a read-modify-send round trip. Option
' Strict forbids implicit narrowing conversions and late binding across all of them, and Option
' Explicit requires every variable to be declared.
Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    ''' <summary>
    ''' Authentication record; the contract name and namespace in DataContractAttribute, not the
    ''' class name, decide the element names the serializer matches, so changing either breaks
    ''' exchange with the service. SerializableAttribute also allows field-based runtime
    ''' serialization, and DebuggerStepThroughAttribute makes the debugger step over these simple
    ''' members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="認証", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class 認証
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds unknown members captured during data-contract deserialization; it is excluded from
        ''' field-based runtime serialization, so a binary copy of the object loses those members
        ''' while a data-contract round trip keeps them.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field,
        ''' leaving it at its default (Nothing for String) instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentifyingNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PC名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VendorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionField As String
        
        ''' <summary>
        ''' References another contract object rather than copying its values, so two 認証 records can
        ''' share one シリアル instance and edits through either are visible to both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアルField As シリアル
        
        ''' <summary>
        ''' A plain Integer cannot be absent: when the incoming data omits it the value stays 0,
        ''' which callers cannot tell apart from a real 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアル管理NOField As Integer
        
        ''' <summary>
        ''' Nullable Boolean gives three states, True, False and Nothing, so "not set" is
        ''' distinguishable from False; 認証取消Field below follows the same rule.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ユーザーによる認証取消有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証取消Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証方法Field As String
        
        ''' <summary>
        ''' Nullable Date lets the record carry no date at all, unlike the non-nullable date fields
        ''' in ActivateInfo further down.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証日Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証理由Field As String
        
        ''' <summary>
        ''' Hidden from designers and property grids by BrowsableAttribute(false); the serializer
        ''' fills and reads it, and its setter raises no change notification, unlike every data
        ''' member.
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
        ''' Data-member property; with no Name or Order in DataMemberAttribute the wire name equals
        ''' the property name and the data-contract serializer orders members alphabetically, so
        ''' renaming the property changes the wire format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property IdentifyingNumber() As String
            Get
                Return Me.IdentifyingNumberField
            End Get
            Set
                ' Strings are compared by reference, not by content: assigning Nothing over
                ' Nothing raises nothing, but assigning a newly built string with the same text as
                ' the stored one still replaces it and raises PropertyChanged.
                If (Object.ReferenceEquals(Me.IdentifyingNumberField, value) <> true) Then
                    Me.IdentifyingNumberField = value
                    Me.RaisePropertyChanged("IdentifyingNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PC名() As String
            Get
                Return Me.PC名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PC名Field, value) <> true) Then
                    Me.PC名Field = value
                    Me.RaisePropertyChanged("PC名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Vendor() As String
            Get
                Return Me.VendorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VendorField, value) <> true) Then
                    Me.VendorField = value
                    Me.RaisePropertyChanged("Vendor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Version() As String
            Get
                Return Me.VersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VersionField, value) <> true) Then
                    Me.VersionField = value
                    Me.RaisePropertyChanged("Version")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property シリアル() As シリアル
            Get
                Return Me.シリアルField
            End Get
            Set
                ' Only replacing the whole シリアル object counts as a change; editing properties of
                ' the object already stored raises no notification from this 認証 instance.
                If (Object.ReferenceEquals(Me.シリアルField, value) <> true) Then
                    Me.シリアルField = value
                    Me.RaisePropertyChanged("シリアル")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property シリアル管理NO() As Integer
            Get
                Return Me.シリアル管理NOField
            End Get
            Set
                ' Integer.Equals compares values, so setting 5 when 5 is stored does nothing,
                ' while 5 to 6 stores 6 and raises one PropertyChanged for "シリアル管理NO".
                If (Me.シリアル管理NOField.Equals(value) <> true) Then
                    Me.シリアル管理NOField = value
                    Me.RaisePropertyChanged("シリアル管理NO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ユーザーによる認証取消有効() As System.Nullable(Of Boolean)
            Get
                Return Me.ユーザーによる認証取消有効Field
            End Get
            Set
                ' Nullable.Equals treats two empty values as equal: Nothing over Nothing raises
                ' nothing, Nothing to False raises once, and False to False raises nothing.
                If (Me.ユーザーによる認証取消有効Field.Equals(value) <> true) Then
                    Me.ユーザーによる認証取消有効Field = value
                    Me.RaisePropertyChanged("ユーザーによる認証取消有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証ID() As Integer
            Get
                Return Me.認証IDField
            End Get
            Set
                If (Me.認証IDField.Equals(value) <> true) Then
                    Me.認証IDField = value
                    Me.RaisePropertyChanged("認証ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証取消() As System.Nullable(Of Boolean)
            Get
                Return Me.認証取消Field
            End Get
            Set
                ' Same three-state comparison as above; moving from Nothing to True, or from True
                ' back to Nothing, each raises one notification.
                If (Me.認証取消Field.Equals(value) <> true) Then
                    Me.認証取消Field = value
                    Me.RaisePropertyChanged("認証取消")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証方法() As String
            Get
                Return Me.認証方法Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.認証方法Field, value) <> true) Then
                    Me.認証方法Field = value
                    Me.RaisePropertyChanged("認証方法")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証日() As System.Nullable(Of Date)
            Get
                Return Me.認証日Field
            End Get
            Set
                ' Date equality compares ticks only, so a value that differs only in its Kind
                ' (local versus UTC for the same ticks) is treated as unchanged and is not stored.
                If (Me.認証日Field.Equals(value) <> true) Then
                    Me.認証日Field = value
                    Me.RaisePropertyChanged("認証日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証理由() As String
            Get
                Return Me.認証理由Field
            End Get
            Set
                ' Reference comparison as with the other strings; the name passed to
                ' RaisePropertyChanged must match the property name exactly, or listeners keyed on
                ' the name never see the change.
                If (Object.ReferenceEquals(Me.認証理由Field, value) <> true) Then
                    Me.認証理由Field = value
                    Me.RaisePropertyChanged("認証理由")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic keeps the subscriber list for this event in the hidden field
        ''' PropertyChangedEvent, which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Central notification point for every data-member setter in this class; it runs the
        ''' handlers synchronously on the caller's thread, after the new value has already been
        ''' stored.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed by another thread
            ' between the check and the call cannot cause a null-delegate failure.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' An exception thrown by a handler propagates out of the property setter, but the
                ' backing field has already been updated, so the new value stays in place.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="アイテム", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Partial Public Class アイテム
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The question-item class is declared Partial, so other declarations of アイテム can add
        ''' members that share this extension field and the same PropertyChanged event.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Strings in this class default to Nothing when the incoming data omits them, and
        ''' OptionalField lets field-based deserialization tolerate their absence.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分Field As String
        
        ''' <summary>
        ''' Nullable Integer, so an item with no source question carries Nothing rather than a
        ''' placeholder number.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 参照元の問題IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 参照元の科目IDField As String
        
        ''' <summary>
        ''' Non-nullable: a missing 問題ID deserializes as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題制限時間Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 平均学習時間_秒Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' The four Double statistics are nullable, so an item without computed values carries
        ''' Nothing instead of 0.0, and 0.0 remains a valid value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 識別力Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 識別力誤差Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 除外Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 難易度Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 難易度誤差Field As System.Nullable(Of Double)
        
        ''' <summary>
        ''' Unknown members received for an item are kept here and written back on the next send;
        ''' setting it raises no notification.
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
        Public Property Office区分() As String
            Get
                Return Me.Office区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Office区分Field, value) <> true) Then
                    Me.Office区分Field = value
                    Me.RaisePropertyChanged("Office区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 参照元の問題ID() As System.Nullable(Of Integer)
            Get
                Return Me.参照元の問題IDField
            End Get
            Set
                ' Nullable(Of Integer).Equals: Nothing to 7 raises once, 7 to 7 raises nothing,
                ' and 7 back to Nothing raises once.
                If (Me.参照元の問題IDField.Equals(value) <> true) Then
                    Me.参照元の問題IDField = value
                    Me.RaisePropertyChanged("参照元の問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 参照元の科目ID() As String
            Get
                Return Me.参照元の科目IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.参照元の科目IDField, value) <> true) Then
                    Me.参照元の科目IDField = value
                    Me.RaisePropertyChanged("参照元の科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
                ' Value comparison on a plain Integer; there is no Nothing state, so clearing an
                ' item's ID means setting it to 0.
                If (Me.問題IDField.Equals(value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題制限時間() As System.Nullable(Of Integer)
            Get
                Return Me.問題制限時間Field
            End Get
            Set
                ' The time limit is nullable, so Nothing and 0 are distinct states that each
                ' trigger a notification when switched between.
                If (Me.問題制限時間Field.Equals(value) <> true) Then
                    Me.問題制限時間Field = value
                    Me.RaisePropertyChanged("問題制限時間")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 平均学習時間_秒() As System.Nullable(Of Integer)
            Get
                Return Me.平均学習時間_秒Field
            End Get
            Set
                If (Me.平均学習時間_秒Field.Equals(value) <> true) Then
                    Me.平均学習時間_秒Field = value
                    Me.RaisePropertyChanged("平均学習時間_秒")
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
        Public Property 識別力() As System.Nullable(Of Double)
            Get
                Return Me.識別力Field
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN when NaN is already
                ' stored raises nothing, although NaN = NaN would be False.
                If (Me.識別力Field.Equals(value) <> true) Then
                    Me.識別力Field = value
                    Me.RaisePropertyChanged("識別力")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 識別力誤差() As System.Nullable(Of Double)
            Get
                Return Me.識別力誤差Field
            End Get
            Set
                If (Me.識別力誤差Field.Equals(value) <> true) Then
                    Me.識別力誤差Field = value
                    Me.RaisePropertyChanged("識別力誤差")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 除外() As System.Nullable(Of Boolean)
            Get
                Return Me.除外Field
            End Get
            Set
                ' Three-state flag: Nothing, True and False are each distinct, so setting False on
                ' an item whose 除外 is Nothing still raises a notification.
                If (Me.除外Field.Equals(value) <> true) Then
                    Me.除外Field = value
                    Me.RaisePropertyChanged("除外")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 難易度() As System.Nullable(Of Double)
            Get
                Return Me.難易度Field
            End Get
            Set
                ' Double.Equals also treats 0.0 and -0.0 as equal, so switching the sign of a zero
                ' is neither stored nor announced.
                If (Me.難易度Field.Equals(value) <> true) Then
                    Me.難易度Field = value
                    Me.RaisePropertyChanged("難易度")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 難易度誤差() As System.Nullable(Of Double)
            Get
                Return Me.難易度誤差Field
            End Get
            Set
                ' Same nullable Double comparison as above; going from 0.25 to Nothing stores
                ' Nothing and raises one notification.
                If (Me.難易度誤差Field.Equals(value) <> true) Then
                    Me.難易度誤差Field = value
                    Me.RaisePropertyChanged("難易度誤差")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers are held in the hidden PropertyChangedEvent field of this class, separate
        ''' from the other classes' events.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by each data-member setter of アイテム once the new value is stored; handlers run
        ''' synchronously and any exception they throw reaches the setter's caller.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy guards against the subscriber list being emptied between the null
            ' check and the invocation.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Download file entry pairing a file name with an integer product ID under its own contract
    ''' name; it follows the same change-notification and extension-data pattern as the other
    ''' classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DLファイル", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class DLファイル
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Excluded from field-based runtime serialization; only the data-contract serializer fills
        ''' it with unknown members.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' File name string; Nothing when the incoming data omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DLファイル名Field As String
        
        ''' <summary>
        ''' Non-nullable product ID, so an entry received without one carries 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品IDField As Integer
        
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
        Public Property DLファイル名() As String
            Get
                Return Me.DLファイル名Field
            End Get
            Set
                ' Reference comparison: the same string instance assigned again raises nothing,
                ' while an equal-text but distinct instance raises PropertyChanged.
                If (Object.ReferenceEquals(Me.DLファイル名Field, value) <> true) Then
                    Me.DLファイル名Field = value
                    Me.RaisePropertyChanged("DLファイル名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 製品ID() As Integer
            Get
                Return Me.製品IDField
            End Get
            Set
                ' Value comparison: only a different integer is stored and announced.
                If (Me.製品IDField.Equals(value) <> true) Then
                    Me.製品IDField = value
                    Me.RaisePropertyChanged("製品ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Backed by the hidden PropertyChangedEvent field that RaisePropertyChanged below reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Notification helper for this class's two data members, using the same local-copy check
        ''' as the other classes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Activation summary that repeats the machine and authentication members of 認証 but keeps the
    ''' flags and dates as plain Boolean and Date, and adds serial, license, product and seller
    ''' members. Because those value members are non-nullable, an absent value comes back as False,
    ''' 0 or Date.MinValue rather than Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ActivateInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class ActivateInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Receives unknown members during data-contract deserialization so they can be written
        ''' back; excluded from field-based serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private IdentifyingNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PC名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VendorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionField As String
        
        ''' <summary>
        ''' Plain Boolean: missing input leaves False, so "not cloud" and "not sent" look the same.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クラウドField As Boolean
        
        ''' <summary>
        ''' Unlike 認証, which links a whole シリアル object, this record carries the serial as a string,
        ''' so changing it here does not touch any シリアル instance.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアルNOField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private シリアル管理NOField As Integer
        
        ''' <summary>
        ''' No range check is applied; 0 or a negative count is stored and announced like any other
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ライセンス数Field As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 使用不可Field As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        ''' <summary>
        ''' Plain Date: missing input leaves Date.MinValue, which callers must treat as "no date"
        ''' themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 発行日Field As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 製品名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証IDField As Integer
        
        ''' <summary>
        ''' Non-nullable counterpart of 認証.認証取消; Nothing cannot be stored here, so only True and
        ''' False exist.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証取消Field As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証方法Field As String
        
        ''' <summary>
        ''' Non-nullable counterpart of 認証.認証日; an absent date deserializes as Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証日Field As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 認証理由Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売先IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 販売先名Field As String
        
        ''' <summary>
        ''' Designer-hidden holder for unknown members; assigning it raises no PropertyChanged.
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
        Public Property IdentifyingNumber() As String
            Get
                Return Me.IdentifyingNumberField
            End Get
            Set
                ' Reference comparison on the string, as in 認証; a distinct instance with equal
                ' text still raises a notification.
                If (Object.ReferenceEquals(Me.IdentifyingNumberField, value) <> true) Then
                    Me.IdentifyingNumberField = value
                    Me.RaisePropertyChanged("IdentifyingNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PC名() As String
            Get
                Return Me.PC名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.PC名Field, value) <> true) Then
                    Me.PC名Field = value
                    Me.RaisePropertyChanged("PC名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Vendor() As String
            Get
                Return Me.VendorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VendorField, value) <> true) Then
                    Me.VendorField = value
                    Me.RaisePropertyChanged("Vendor")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Version() As String
            Get
                Return Me.VersionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VersionField, value) <> true) Then
                    Me.VersionField = value
                    Me.RaisePropertyChanged("Version")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クラウド() As Boolean
            Get
                Return Me.クラウドField
            End Get
            Set
                ' Boolean.Equals: switching False to True raises once and setting True again
                ' raises nothing.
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
                If (Me.シリアル管理NOField.Equals(value) <> true) Then
                    Me.シリアル管理NOField = value
                    Me.RaisePropertyChanged("シリアル管理NO")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ライセンス数() As Integer
            Get
                Return Me.ライセンス数Field
            End Get
            Set
                ' Integer comparison; for example 3 to 5 stores 5 and raises "ライセンス数", while 5 to
                ' 5 does nothing.
                If (Me.ライセンス数Field.Equals(value) <> true) Then
                    Me.ライセンス数Field = value
                    Me.RaisePropertyChanged("ライセンス数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 使用不可() As Boolean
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
        Public Property 発行日() As Date
            Get
                Return Me.発行日Field
            End Get
            Set
                ' Date.Equals ignores Kind, so re-assigning the same ticks with a different Kind
                ' neither replaces the stored value nor raises a notification.
                If (Me.発行日Field.Equals(value) <> true) Then
                    Me.発行日Field = value
                    Me.RaisePropertyChanged("発行日")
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
        Public Property 認証ID() As Integer
            Get
                Return Me.認証IDField
            End Get
            Set
                If (Me.認証IDField.Equals(value) <> true) Then
                    Me.認証IDField = value
                    Me.RaisePropertyChanged("認証ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証取消() As Boolean
            Get
                Return Me.認証取消Field
            End Get
            Set
                ' Plain Boolean comparison; with no Nothing state, any update moves directly
                ' between True and False.
                If (Me.認証取消Field.Equals(value) <> true) Then
                    Me.認証取消Field = value
                    Me.RaisePropertyChanged("認証取消")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証方法() As String
            Get
                Return Me.認証方法Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.認証方法Field, value) <> true) Then
                    Me.認証方法Field = value
                    Me.RaisePropertyChanged("認証方法")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証日() As Date
            Get
                Return Me.認証日Field
            End Get
            Set
                ' Same tick-only date comparison as 発行日 above.
                If (Me.認証日Field.Equals(value) <> true) Then
                    Me.認証日Field = value
                    Me.RaisePropertyChanged("認証日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 認証理由() As String
            Get
                Return Me.認証理由Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.認証理由Field, value) <> true) Then
                    Me.認証理由Field = value
                    Me.RaisePropertyChanged("認証理由")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 販売先ID() As Integer
            Get
                Return Me.販売先IDField
            End Get
            Set
                ' Integer comparison on the seller ID; 0 is what an absent value leaves and is
                ' announced like any other change.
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
                If (Object.ReferenceEquals(Me.販売先名Field, value) <> true) Then
                    Me.販売先名Field = value
                    Me.RaisePropertyChanged("販売先名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers for this class live in its own hidden PropertyChangedEvent field.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every data-member setter of ActivateInfo after storing the value; a handler's
        ''' exception escapes through the setter with the new value already kept.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate before the check keeps a concurrent unsubscribe from turning
            ' the invocation into a null call.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
