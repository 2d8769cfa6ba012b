' Defines serializable data contracts for exchanging shared questions (共有問題) and serial expiry
' data (シリアル) with the WCF service. Each property wraps a private field and raises PropertyChanged
' only when the assigned value differs from the stored one. Because the classes implement
' INotifyPropertyChanged, bound views refresh when a property changes. ExtensionData holds members
' that the service sends but this contract does not declare, so they survive a read-modify-send
' round trip. The DataContract name and namespace must match the service side for
' DataContractSerializer to map the XML onto these classes.
Option Strict Off
Option Explicit On

Imports System.Runtime.Serialization


Namespace DalrorioCloudService
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="共有問題", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
 System.SerializableAttribute()>  _
Partial Public Class 共有問題
    
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Excluded from binary serialization, because the unknown-member holder is only meant for the
    ''' data-contract round trip.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets a binary stream written before this field existed still deserialize,
    ''' leaving the field at Nothing; the other fields follow the same rule.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private アプリケーション区分Field As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private スクールIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private スクール名Field As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ステータスField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 作成日Field As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 共有問題IDField As Integer
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 同期日Field As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 問題IDField As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 問題文Field As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 学習内容Field As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 提出日Field As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 科目IDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 管理者IDField As System.Nullable(Of Integer)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 管理者名Field As String
    
    ''' <summary>
    ''' DataContractSerializer fills this with members it does not recognise and writes them back
    ''' out on the next send, so replacing this object drops those members.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property アプリケーション区分() As System.Nullable(Of Integer)
        Get
            Return Me.アプリケーション区分Field
        End Get
        Set
            ' Nullable Equals compares by value, so setting Nothing over Nothing, or 1 over 1,
            ' raises no event. A change from Nothing to 0 does raise one, because the two are not
            ' equal.
            If (Me.アプリケーション区分Field.Equals(value) <> true) Then
                Me.アプリケーション区分Field = value
                Me.RaisePropertyChanged("アプリケーション区分")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property スクールID() As String
        Get
            Return Me.スクールIDField
        End Get
        Set
            ' Strings are compared by reference, not content, so assigning a different instance
            ' with the same text still stores it and raises PropertyChanged; assigning the same
            ' instance does not.
            If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                Me.スクールIDField = value
                Me.RaisePropertyChanged("スクールID")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ステータス() As String
        Get
            Return Me.ステータスField
        End Get
        Set
            If (Object.ReferenceEquals(Me.ステータスField, value) <> true) Then
                Me.ステータスField = value
                Me.RaisePropertyChanged("ステータス")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 作成日() As System.Nullable(Of Date)
        Get
            Return Me.作成日Field
        End Get
        Set
            If (Me.作成日Field.Equals(value) <> true) Then
                Me.作成日Field = value
                Me.RaisePropertyChanged("作成日")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' This is the only non-nullable member here, so a message that omits it leaves 0, which also
    ''' feeds the Officeファイル名 and 共有_StartWith strings.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 共有問題ID() As Integer
        Get
            Return Me.共有問題IDField
        End Get
        Set
            If (Me.共有問題IDField.Equals(value) <> true) Then
                Me.共有問題IDField = value
                Me.RaisePropertyChanged("共有問題ID")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 同期日() As System.Nullable(Of Date)
        Get
            Return Me.同期日Field
        End Get
        Set
            If (Me.同期日Field.Equals(value) <> true) Then
                Me.同期日Field = value
                Me.RaisePropertyChanged("同期日")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 問題ID() As System.Nullable(Of Integer)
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 問題文() As String
        Get
            Return Me.問題文Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.問題文Field, value) <> true) Then
                Me.問題文Field = value
                Me.RaisePropertyChanged("問題文")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 学習内容() As String
        Get
            Return Me.学習内容Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.学習内容Field, value) <> true) Then
                Me.学習内容Field = value
                Me.RaisePropertyChanged("学習内容")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 提出日() As System.Nullable(Of Date)
        Get
            Return Me.提出日Field
        End Get
        Set
            If (Me.提出日Field.Equals(value) <> true) Then
                Me.提出日Field = value
                Me.RaisePropertyChanged("提出日")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 管理者ID() As System.Nullable(Of Integer)
        Get
            Return Me.管理者IDField
        End Get
        Set
            If (Me.管理者IDField.Equals(value) <> true) Then
                Me.管理者IDField = value
                Me.RaisePropertyChanged("管理者ID")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    ''' Every setter routes through here after storing the new value, so handlers always read the
    ''' updated property; with no subscribers, RaiseEvent does nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' The rest of シリアル (its other data members, ExtensionData, PropertyChanged) is the part in
''' 004_ValraDex/src/DalrorioCloudService/Reference.vb; this part holds the members this contract adds.
''' </summary>
Partial Public Class シリアル
    
    ''' <summary>
    ''' An expiry date for the serial; both expiry fields are Nullable, so a service reply without
    ''' them leaves Nothing rather than a default date or False.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 利用期限Field As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 利用期限有効Field As System.Nullable(Of Boolean)
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 利用期限() As System.Nullable(Of Date)
        Get
            Return Me.利用期限Field
        End Get
        Set
            ' Same change test as the other Nullable setters: only a differing value is stored and
            ' announced under the name "利用期限".
            If (Me.利用期限Field.Equals(value) <> true) Then
                Me.利用期限Field = value
                Me.RaisePropertyChanged("利用期限")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 利用期限有効() As System.Nullable(Of Boolean)
        Get
            Return Me.利用期限有効Field
        End Get
        Set
            ' Nothing, True and False are three distinct states, so moving from Nothing to False
            ' counts as a change and raises PropertyChanged.
            If (Me.利用期限有効Field.Equals(value) <> true) Then
                Me.利用期限有効Field = value
                Me.RaisePropertyChanged("利用期限有効")
            End If
        End Set
    End Property
    
End Class
End Namespace
