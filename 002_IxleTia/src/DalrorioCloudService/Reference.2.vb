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
    ''' NonSerialized keeps this bag out of the Serializable path. The data-contract serializer
    ''' fills it through ExtensionData instead.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' OptionalField lets the Serializable path read data that lacks this field. The field then
    ''' keeps its default. The same applies to every field below.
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
    
    ''' <summary>
    ''' This is a plain Integer, unlike most IDs here. A reply without it yields 0, and the file
    ''' names in Partial.vb are then built with 0.
    ''' </summary>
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
    ''' Members the service sends that this contract does not declare are kept here and written back
    ''' on the next send. This lets them survive a round trip. The contract Name and Namespace on
    ''' the class must match the service, or members will not bind.
    ''' </summary>
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No Name is given, so the property name is the wire name. Renaming the property stops the
    ''' value from binding. In Partial.vb the values 0, 1 and 2 select Word, Excel and PowerPoint,
    ''' and any other value throws.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property アプリケーション区分() As System.Nullable(Of Integer)
        Get
            Return Me.アプリケーション区分Field
        End Get
        Set
            ' Nullable.Equals treats two Nothing values as equal, so no event fires. A change from
            ' Nothing to 0 does fire.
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
            ' Strings are compared by reference. Assigning equal text held in a different instance
            ' still stores it and raises PropertyChanged.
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 共有問題ID() As Integer
        Get
            Return Me.共有問題IDField
        End Get
        Set
            ' This is a value comparison, so setting the same ID again raises nothing.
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
    
    ''' <summary>
    ''' This is nullable, unlike 共有問題ID. Officeファイル名_問題ID concatenates it into a file name.
    ''' </summary>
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
    
    ''' <summary>
    ''' 科目ID is the first part of every file name and of 共有_StartWith in Partial.vb.
    ''' </summary>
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
    ''' RaiseEvent does nothing when no handler is attached. The name passed must equal the property
    ''' name exactly, or bound controls will not refresh.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="シリアル", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
 System.SerializableAttribute()>  _
Partial Public Class シリアル
    
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
    
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private ProductIDField As String
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private クラウドField As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private シリアルNOField As String
    
    ''' <summary>
    ''' This is a plain Integer that stays 0 when the reply omits it. 管理NO shows it as text.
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
    Private 利用期限Field As System.Nullable(Of Date)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 利用期限有効Field As System.Nullable(Of Boolean)
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 発行日Field As System.Nullable(Of Date)
    
    ''' <summary>
    ''' 製品名 in Partial.vb does not read this object. It looks up 製品ID in the local product master.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 製品Field As IxleTia.DalrorioCloudService.製品
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 製品IDField As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' This array is separate from m_認証c in Partial.vb. このPCの認証 and 取消可能な他のPCの認証c read 認証c, not
    ''' this field.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 認証Field() As IxleTia.DalrorioCloudService.認証
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 販売価格Field As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' 販売先名 in Partial.vb likewise uses 販売先ID and ignores this object.
    ''' </summary>
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 販売先Field As IxleTia.DalrorioCloudService.販売先
    
    <System.Runtime.Serialization.OptionalFieldAttribute()>  _
    Private 販売先IDField As System.Nullable(Of Integer)
    
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property クラウド() As System.Nullable(Of Boolean)
        Get
            Return Me.クラウドField
        End Get
        Set
            If (Me.クラウドField.Equals(value) <> true) Then
                Me.クラウドField = value
                Me.RaisePropertyChanged("クラウド")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' シリアルNO_表示用 formats only the first ten characters of this value.
    ''' </summary>
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ライセンス数() As System.Nullable(Of Integer)
        Get
            Return Me.ライセンス数Field
        End Get
        Set
            If (Me.ライセンス数Field.Equals(value) <> true) Then
                Me.ライセンス数Field = value
                Me.RaisePropertyChanged("ライセンス数")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 利用期限() As System.Nullable(Of Date)
        Get
            Return Me.利用期限Field
        End Get
        Set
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
            If (Me.利用期限有効Field.Equals(value) <> true) Then
                Me.利用期限有効Field = value
                Me.RaisePropertyChanged("利用期限有効")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 発行日() As System.Nullable(Of Date)
        Get
            Return Me.発行日Field
        End Get
        Set
            If (Me.発行日Field.Equals(value) <> true) Then
                Me.発行日Field = value
                Me.RaisePropertyChanged("発行日")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 製品() As IxleTia.DalrorioCloudService.製品
        Get
            Return Me.製品Field
        End Get
        Set
            ' Objects are compared by reference. Changing members of the same instance raises
            ' nothing for 製品.
            If (Object.ReferenceEquals(Me.製品Field, value) <> true) Then
                Me.製品Field = value
                Me.RaisePropertyChanged("製品")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 製品ID() As System.Nullable(Of Integer)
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 認証() As IxleTia.DalrorioCloudService.認証()
        Get
            Return Me.認証Field
        End Get
        Set
            ' Arrays are compared by reference. Editing the same array in place and assigning it
            ' again raises nothing.
            If (Object.ReferenceEquals(Me.認証Field, value) <> true) Then
                Me.認証Field = value
                Me.RaisePropertyChanged("認証")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property 販売先() As IxleTia.DalrorioCloudService.販売先
        Get
            Return Me.販売先Field
        End Get
        Set
            If (Object.ReferenceEquals(Me.販売先Field, value) <> true) Then
                Me.販売先Field = value
                Me.RaisePropertyChanged("販売先")
            End If
        End Set
    End Property
    
    <Global.System.Runtime.Serialization.DataMemberAttribute()>  _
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
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Same rule as the other contract: the name must match the property exactly, and nothing
    ''' happens without handlers.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
