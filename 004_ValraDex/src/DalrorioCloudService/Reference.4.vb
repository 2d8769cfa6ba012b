' Holds five data-contract classes, 問題スライド, 学習分野, 設問, 設問判定 and 設問基準, that a WCF client serializes
' to and from one contract namespace. Each keeps its values in private fields and exposes them
' through DataMember properties. A setter stores a new value only when it differs from the old
' one, then calls the class's own RaisePropertyChanged, which fires PropertyChanged with the
' property name. Each class also implements IExtensibleDataObject, so elements the serializer does
' not recognise are held in ExtensionData and sent back on the next round trip. 設問, 設問判定 and 設問基準
' form a parent and child chain with a back reference at each level.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace DalrorioCloudService

    ''' <summary>
    ''' Carries the 問題スライド contract: two Integer IDs, a String 科目ID, one 問題 reference and an array
    ''' of 問題エリア. DataContractAttribute names the contract and namespace explicitly, so renaming the
    ''' class in VB does not change the wire name, but editing those strings does break matching
    ''' with the service. SerializableAttribute lets the same object also go through field-based
    ''' binary serialization, which reads the private fields rather than the properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="問題スライド", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 問題スライド
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements received for this contract that match no DataMember, so the
        ''' serializer can write them out again unchanged. NonSerialized keeps this buffer out of
        ''' field-based binary serialization; only the DataContractSerializer uses it, through the
        ''' IExtensibleDataObject interface.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets field-based deserialization of an older stream that lacks this field
        ''' succeed, leaving the field at Nothing instead of throwing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題Field As 問題
        
        ''' <summary>
        ''' Kept apart from 問題Field: assigning the 問題 object does not update this ID, and setting
        ''' this ID does not load or clear the object, so callers must keep the two consistent
        ''' themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        ''' <summary>
        ''' An array reference shared with whoever assigned it; the setter stores it without
        ''' copying, so changing an element later is seen here but raises no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題エリアField() As 問題エリア
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題スライドIDField As Integer
        
        ''' <summary>
        ''' Unlike the other IDs in this class this one is a String, so it can be Nothing, and it is
        ''' compared by reference in its setter rather than by value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' BrowsableAttribute(false) hides this property from designer property grids; it exists
        ''' only to satisfy IExtensibleDataObject for the serializer.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the DataMember setters, this one skips the equality check and raises no
                ' PropertyChanged, so binding clients are never told when the serializer fills it.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataMemberAttribute without Name or Order means the element name is the property name
        ''' and, in the DataContractSerializer, members are written in ordinal alphabetical order of
        ''' their names; renaming this property changes the wire element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題() As 問題
            Get
                Return Me.問題Field
            End Get
            Set
                ' Reference comparison: assigning the same 問題 instance again raises nothing, while
                ' assigning a different instance raises PropertyChanged even if its contents are
                ' identical. Assigning Nothing when the field is already Nothing also raises
                ' nothing, because two Nothing references are equal.
                If (Object.ReferenceEquals(Me.問題Field, value) <> true) Then
                    Me.問題Field = value
                    Me.RaisePropertyChanged("問題")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
                ' Integer.Equals compares by value: if 問題ID is 5 and 5 is assigned, the test is
                ' False and no event fires; assigning 6 stores it and raises
                ' PropertyChanged("問題ID"). The "<> true" form is just the Boolean result negated.
                If (Me.問題IDField.Equals(value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題エリア() As 問題エリア()
            Get
                Return Me.問題エリアField
            End Get
            Set
                ' Only a new array object counts as a change; writing into the existing array, for
                ' example 問題エリア(0) = x, leaves the reference equal, so no event is raised.
                If (Object.ReferenceEquals(Me.問題エリアField, value) <> true) Then
                    Me.問題エリアField = value
                    Me.RaisePropertyChanged("問題エリア")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題スライドID() As Integer
            Get
                Return Me.問題スライドIDField
            End Get
            Set
                If (Me.問題スライドIDField.Equals(value) <> true) Then
                    Me.問題スライドIDField = value
                    Me.RaisePropertyChanged("問題スライドID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Strings are compared by reference, not by content: if the field holds "A" and a
                ' separately built String containing "A" is assigned, ReferenceEquals returns
                ' False and the event fires although the text is unchanged. Assigning the very
                ' same instance, or Nothing over Nothing, fires nothing.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers receive the string passed to RaisePropertyChanged, which matches the property
        ''' name only because each setter passes a literal; renaming a property without editing its
        ''' literal makes bindings listen for the wrong name.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every DataMember setter in this class; each class below carries its own copy
        ''' of this method, so a change here must be repeated in all five.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field VB creates for the PropertyChanged
            ' event. Copying it to a local first means a handler removed on another thread between
            ' the test and the call cannot leave the invocation working on Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' VB gives Is a higher precedence than Not, so this reads as Not (propertyChanged Is
            ' Nothing): the event is raised only when at least one handler is attached, and with
            ' none attached the setter just stores the value.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the 学習分野 contract: an Integer ID, several Strings and two nullable numbers, with no
    ''' references to other contract classes. Serialization, change notification and extension data
    ''' work as in 問題スライド above, and the same contract namespace is used, so the element names in
    ''' this class must stay matched with the service side.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="学習分野", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 学習分野
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Arg1 and Arg2 are plain Strings with no parsing or validation anywhere in this class;
        ''' whatever text the service sends is stored as is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習分野IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習分野名Field As String
        
        ''' <summary>
        ''' Nullable(Of Byte) allows Nothing or a whole number from 0 to 255; an Integer above 255
        ''' cannot be assigned under Option Strict without an explicit conversion, which then throws
        ''' OverflowException for out-of-range values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習試験区分Field As System.Nullable(Of Byte)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Nullable so that an absent value stays distinct from zero; Nothing and 0 are different
        ''' states for the setter's comparison.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験時間Field As System.Nullable(Of Integer)
        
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
        Public Property Arg1() As String
            Get
                Return Me.Arg1Field
            End Get
            Set
                ' Same reference test as every String property here: setting Arg1 to a new String
                ' instance with equal text still raises PropertyChanged("Arg1").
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
        Public Property 学習分野ID() As Integer
            Get
                Return Me.学習分野IDField
            End Get
            Set
                If (Me.学習分野IDField.Equals(value) <> true) Then
                    Me.学習分野IDField = value
                    Me.RaisePropertyChanged("学習分野ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習分野名() As String
            Get
                Return Me.学習分野名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.学習分野名Field, value) <> true) Then
                    Me.学習分野名Field = value
                    Me.RaisePropertyChanged("学習分野名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習試験区分() As System.Nullable(Of Byte)
            Get
                Return Me.学習試験区分Field
            End Get
            Set
                ' Nullable.Equals compares HasValue first, then the values: Nothing over Nothing
                ' returns True and nothing is raised; Nothing to 0 returns False, so 0 is stored
                ' and the event fires; 3 over 3 raises nothing.
                If (Me.学習試験区分Field.Equals(value) <> true) Then
                    Me.学習試験区分Field = value
                    Me.RaisePropertyChanged("学習試験区分")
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
        Public Property 試験時間() As System.Nullable(Of Integer)
            Get
                Return Me.試験時間Field
            End Get
            Set
                ' With 試験時間 at 60, assigning 60 is a no-op, assigning 90 stores 90 and raises
                ' PropertyChanged("試験時間"), and assigning Nothing clears it and raises the event
                ' too.
                If (Me.試験時間Field.Equals(value) <> true) Then
                    Me.試験時間Field = value
                    Me.RaisePropertyChanged("試験時間")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same copy-then-invoke pattern as in 問題スライド; the event is raised on whatever thread ran
        ''' the setter, so UI-bound instances should be changed on the UI thread.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the 設問 contract, the top of a chain: it holds an array of 設問判定, each of which points
    ''' back to a 設問 and holds an array of 設問基準. Besides the object references it keeps plain IDs,
    ''' several of them nullable, which the setters never reconcile with those references.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="設問", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 設問
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg2Field As String
        
        ''' <summary>
        ''' Another 問題 reference stored beside 問題IDField; as in 問題スライド, the two are independent and
        ''' no setter here copies an ID out of the object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題Field As 問題
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        ''' <summary>
        ''' Nullable, so Nothing means no 基礎問題ID was set; the setter's Equals treats Nothing to
        ''' Nothing as unchanged and Nothing to any number as a change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 基礎問題IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問IDField As Integer
        
        ''' <summary>
        ''' Child array; each element's 設問 property can point back to this object. The contracts do
        ''' not set IsReference, so if both directions are filled the graph contains a cycle, which
        ''' the DataContractSerializer refuses to serialize without reference tracking; only one
        ''' direction should be populated before sending.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問判定Field() As 設問判定
        
        ''' <summary>
        ''' A single String kept beside the 設問判定 array; nothing in this class builds it from the
        ''' array or splits it back, so the two can disagree.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問判定結合Field As String
        
        ''' <summary>
        ''' Stored and compared by array reference only, like the other array members; element
        ''' changes raise no event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問設定Field() As 設問設定
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価スキルIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価タスクIDField As System.Nullable(Of Integer)
        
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
        Public Property Arg1() As String
            Get
                Return Me.Arg1Field
            End Get
            Set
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
        Public Property 問題() As 問題
            Get
                Return Me.問題Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.問題Field, value) <> true) Then
                    Me.問題Field = value
                    Me.RaisePropertyChanged("問題")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
                If (Me.問題IDField.Equals(value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 基礎問題ID() As System.Nullable(Of Integer)
            Get
                Return Me.基礎問題IDField
            End Get
            Set
                ' Nullable(Of Integer).Equals: with 基礎問題ID at Nothing, assigning 7 stores 7 and
                ' raises the event; assigning 7 again raises nothing.
                If (Me.基礎問題IDField.Equals(value) <> true) Then
                    Me.基礎問題IDField = value
                    Me.RaisePropertyChanged("基礎問題ID")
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
        Public Property 設問ID() As Integer
            Get
                Return Me.設問IDField
            End Get
            Set
                If (Me.設問IDField.Equals(value) <> true) Then
                    Me.設問IDField = value
                    Me.RaisePropertyChanged("設問ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問判定() As 設問判定()
            Get
                Return Me.設問判定Field
            End Get
            Set
                ' Replacing the whole 設問判定 array raises PropertyChanged("設問判定"); adding or editing
                ' entries inside the current array does not, so listeners must be refreshed by
                ' assigning a new array.
                If (Object.ReferenceEquals(Me.設問判定Field, value) <> true) Then
                    Me.設問判定Field = value
                    Me.RaisePropertyChanged("設問判定")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問判定結合() As String
            Get
                Return Me.設問判定結合Field
            End Get
            Set
                ' Reference comparison on a String, as elsewhere; equal text in a new instance
                ' still counts as a change.
                If (Object.ReferenceEquals(Me.設問判定結合Field, value) <> true) Then
                    Me.設問判定結合Field = value
                    Me.RaisePropertyChanged("設問判定結合")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問設定() As 設問設定()
            Get
                Return Me.設問設定Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.設問設定Field, value) <> true) Then
                    Me.設問設定Field = value
                    Me.RaisePropertyChanged("設問設定")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価スキルID() As System.Nullable(Of Integer)
            Get
                Return Me.評価スキルIDField
            End Get
            Set
                ' Both 評価 IDs are nullable Integers with the same rule: Nothing is a distinct
                ' state, and only a change in HasValue or value raises the event.
                If (Me.評価スキルIDField.Equals(value) <> true) Then
                    Me.評価スキルIDField = value
                    Me.RaisePropertyChanged("評価スキルID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価タスクID() As System.Nullable(Of Integer)
            Get
                Return Me.評価タスクIDField
            End Get
            Set
                If (Me.評価タスクIDField.Equals(value) <> true) Then
                    Me.評価タスクIDField = value
                    Me.RaisePropertyChanged("評価タスクID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class owns its own PropertyChanged event, so a handler on a 設問 hears nothing when a
        ''' 設問判定 inside its array changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the 設問判定 contract, the middle of the 設問 chain: it points back to its parent 設問,
    ''' holds an array of 設問基準, and repeats the parent's 問題ID, 科目ID and 設問ID as plain values.
    ''' Nothing here checks that those copied IDs match the 設問 object it references.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="設問判定", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 設問判定
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Free text with no length or format check; Nothing and an empty String are distinct
        ''' values to the setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 判定コメントField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Back reference to the parent 設問. If it is set while that parent's 設問判定 array also
        ''' contains this object, serializing either object meets a cycle; keeping only one side
        ''' filled avoids that.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問Field As 設問
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問判定IDField As Integer
        
        ''' <summary>
        ''' Child array of 設問基準; each element may point back here through its own 設問判定 property,
        ''' with the same one-direction rule before serialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問基準Field() As 設問基準
        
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
        Public Property 判定コメント() As String
            Get
                Return Me.判定コメントField
            End Get
            Set
                If (Object.ReferenceEquals(Me.判定コメントField, value) <> true) Then
                    Me.判定コメントField = value
                    Me.RaisePropertyChanged("判定コメント")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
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
                ' Reassigning the same parent instance raises nothing, so code that relies on the
                ' event to re-link children must assign a different instance or Nothing first.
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
                If (Me.設問IDField.Equals(value) <> true) Then
                    Me.設問IDField = value
                    Me.RaisePropertyChanged("設問ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問判定ID() As Integer
            Get
                Return Me.設問判定IDField
            End Get
            Set
                ' 設問判定ID is the key of this object, while 設問ID and 問題ID repeat its parent's keys;
                ' changing any one of them updates only that field.
                If (Me.設問判定IDField.Equals(value) <> true) Then
                    Me.設問判定IDField = value
                    Me.RaisePropertyChanged("設問判定ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問基準() As 設問基準()
            Get
                Return Me.設問基準Field
            End Get
            Set
                ' Array identity check: a fresh array with the same elements still raises
                ' PropertyChanged("設問基準").
                If (Object.ReferenceEquals(Me.設問基準Field, value) <> true) Then
                    Me.設問基準Field = value
                    Me.RaisePropertyChanged("設問基準")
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
    ''' Carries the 設問基準 contract, the bottom of the chain: it points back to its 設問判定 and repeats
    ''' the 問題ID, 科目ID, 設問ID and 設問判定ID keys of its ancestors as plain values, plus several
    ''' free-form Strings. Serialization, extension data and change notification follow the same
    ''' pattern as the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="設問基準", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 設問基準
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' The three Argments Strings are stored exactly as received; no parsing, trimming or
        ''' validation happens in this class.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArgmentsRemoveField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ArgmentsSetupField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Argments判定Field As String
        
        ''' <summary>
        ''' A String key, unlike the Integer IDs below it, so Nothing is a possible value and
        ''' comparison is by reference.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office基準IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問IDField As Integer
        
        ''' <summary>
        ''' Back reference to the owning 設問判定; leave it Nothing when the parent's 設問基準 array is
        ''' filled, or the serializer meets a cycle.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問判定Field As 設問判定
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問判定IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問基準IDField As Integer
        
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
        Public Property ArgmentsRemove() As String
            Get
                Return Me.ArgmentsRemoveField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ArgmentsRemoveField, value) <> true) Then
                    Me.ArgmentsRemoveField = value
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
        Public Property Argments判定() As String
            Get
                Return Me.Argments判定Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Argments判定Field, value) <> true) Then
                    Me.Argments判定Field = value
                    Me.RaisePropertyChanged("Argments判定")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office基準ID() As String
            Get
                Return Me.Office基準IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Office基準IDField, value) <> true) Then
                    Me.Office基準IDField = value
                    Me.RaisePropertyChanged("Office基準ID")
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
        Public Property 設問ID() As Integer
            Get
                Return Me.設問IDField
            End Get
            Set
                If (Me.設問IDField.Equals(value) <> true) Then
                    Me.設問IDField = value
                    Me.RaisePropertyChanged("設問ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問判定() As 設問判定
            Get
                Return Me.設問判定Field
            End Get
            Set
                ' Only a different 設問判定 instance, or Nothing in place of one, raises the event;
                ' reusing the current one does not.
                If (Object.ReferenceEquals(Me.設問判定Field, value) <> true) Then
                    Me.設問判定Field = value
                    Me.RaisePropertyChanged("設問判定")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問判定ID() As Integer
            Get
                Return Me.設問判定IDField
            End Get
            Set
                If (Me.設問判定IDField.Equals(value) <> true) Then
                    Me.設問判定IDField = value
                    Me.RaisePropertyChanged("設問判定ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問基準ID() As Integer
            Get
                Return Me.設問基準IDField
            End Get
            Set
                ' Integer comparison by value: with 設問基準ID at 10, assigning 10 does nothing,
                ' assigning 11 stores it and raises PropertyChanged("設問基準ID").
                If (Me.設問基準IDField.Equals(value) <> true) Then
                    Me.設問基準IDField = value
                    Me.RaisePropertyChanged("設問基準ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Last copy of the shared notify helper; it passes Me as sender, so a handler attached to
        ''' several objects can tell which one changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
