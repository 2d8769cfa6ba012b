' Defines a WCF data contract for a usage-right record exchanged with the service, with change
' notification on each contract property. OptionalField marks and the ExtensionData store let the
' record tolerate missing or extra members. Unknown members sent by the service are kept and sent
' back. The used count and the derived remaining-count and expiry members carry no DataMember, so
' the data contract serializer does not transmit them.
Option Explicit On


Namespace psService
    
    ''' <summary>
    ''' The Name and Namespace given to DataContractAttribute must match the service's contract for
    ''' the data contract serializer to map this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PS利用権", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     Serializable()>  _
    Public Class PS利用権
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization; the data contract
        ''' serializer reaches it through the ExtensionData property instead.
        ''' </summary>
        <System.NonSerialized>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept data that lacks this field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PS利用権IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用月数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用権数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 有効期限Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 発行日Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' 利用済数
        ''' </summary>
        Public Property 利用済数計 As Integer

        ''' <summary>
        ''' 利用権残
        ''' </summary>
        Public ReadOnly Property 利用権残() As Integer
            Get
                ' 利用権数 is nullable, so the subtraction is done as Integer?; 10 rights with 3 used
                ' leaves 7, and the result goes negative when more are used than granted.
                Return 利用権数 - 利用済数計
            End Get
        End Property

        ''' <summary>
        ''' 有効期限超過
        ''' </summary>
        Public ReadOnly Property 有効期限超過() As Boolean
            Get
                If 有効期限 IsNot Nothing Then
                    ' Compared with local Now; no expiry date means the right is never treated as
                    ' expired.
                    Return 有効期限 < Now
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Holds members the service sent that this class does not declare, so they return
        ''' unchanged when the object is sent back.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PS利用権ID() As Integer
            Get
                Return Me.PS利用権IDField
            End Get
            Set
                ' Setters raise PropertyChanged only when the value changes; Equals compares by
                ' value here.
                If (Me.PS利用権IDField.Equals(value) <> True) Then
                    Me.PS利用権IDField = value
                    Me.RaisePropertyChanged("PS利用権ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                ' Strings are compared by reference, so assigning an equal string held in a
                ' different instance still raises the event.
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> True) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 備考() As String
            Get
                Return Me.備考Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.備考Field, value) <> True) Then
                    Me.備考Field = value
                    Me.RaisePropertyChanged("備考")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用月数() As System.Nullable(Of Integer)
            Get
                Return Me.利用月数Field
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal, so clearing an already empty
                ' value raises nothing.
                If (Me.利用月数Field.Equals(value) <> True) Then
                    Me.利用月数Field = value
                    Me.RaisePropertyChanged("利用月数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用権数() As System.Nullable(Of Integer)
            Get
                Return Me.利用権数Field
            End Get
            Set
                If (Me.利用権数Field.Equals(value) <> True) Then
                    Me.利用権数Field = value
                    Me.RaisePropertyChanged("利用権数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 有効期限() As System.Nullable(Of Date)
            Get
                Return Me.有効期限Field
            End Get
            Set
                If (Me.有効期限Field.Equals(value) <> True) Then
                    Me.有効期限Field = value
                    Me.RaisePropertyChanged("有効期限")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 発行日() As System.Nullable(Of Date)
            Get
                Return Me.発行日Field
            End Get
            Set
                If (Me.発行日Field.Equals(value) <> True) Then
                    Me.発行日Field = value
                    Me.RaisePropertyChanged("発行日")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the handler into a local first so a subscriber removing itself between the
            ' check and the call cannot cause a null invocation; PropertyChangedEvent is the
            ' hidden field VB creates for the event.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
