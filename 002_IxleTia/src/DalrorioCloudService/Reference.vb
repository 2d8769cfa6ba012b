Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    '''<summary>
    '''There are no comments for アイテム in the schema.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="アイテム", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class アイテム
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field is excluded from binary serialization of this Serializable class. The
        ''' data-contract serializer reaches unknown members through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization accept data that lacks this field instead of
        ''' failing. The same holds for every field below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 参照元の問題IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 参照元の科目IDField As String
        
        ''' <summary>
        ''' Unlike the other numeric members this is a plain Integer, so an absent value reads as 0,
        ''' not Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題制限時間Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 平均学習時間_秒Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The data-contract serializer builds instances without calling this constructor, so
        ''' nothing added here would apply to objects received from the service.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''目標正答確率を達成するために必要な能力値を示す
        '''</summary>
        Public ReadOnly Property 目標正答確率能力値 As Double
            Get
                With Me
                    ' Both 難易度 and 識別力 must be set. Calling .Value on an empty Nullable throws
                    ' InvalidOperationException, so this property and the two built on it fail for
                    ' items without these values.
                    Return Dalrorio.CALManager.目標正答確率能力値(.難易度.Value, .識別力.Value)
                End With
            End Get
        End Property

        '''<summary>
        '''目標正答確率を達成するために必要な偏差値を示す
        '''</summary>
        Public ReadOnly Property 目標正答確率偏差値 As Double
            Get
                ' Maps the ability value to a scale of 50 plus 10 points per unit, e.g. 0.5 gives
                ' 55 and -1.2 gives 38.
                Return 目標正答確率能力値 * 10 + 50
            End Get
        End Property

        '''<summary>
        '''CAL対象となるアイテムかどうかを示す
        '''</summary>
        Public ReadOnly Property CAL対象かどうか As Boolean
            Get
                ' The comparison is inclusive, so an item exactly at the threshold counts as a CAL
                ' target.
                Return 目標正答確率偏差値 >= Dalrorio.CALManager.基準CAT偏差値
            End Get
        End Property

        ''' <summary>
        ''' 指定された能力値にてのアイテムの情報量を算出する
        ''' </summary>
        Public Function GetInfo(_theta As Double) As Double

            '断定処理！
            Dim CorrectLogProbability = -1 * Me.識別力 * (_theta - Me.難易度)
            '解答確率
            GetInfo = 1 / (1 + Math.Exp(CorrectLogProbability.Value))
            '情報量
            GetInfo = (Me.識別力 * Me.識別力 * GetInfo * (1 - GetInfo)).Value

        End Function

        ''' <summary>
        ''' Holds members sent by the service that this class does not declare, so they survive a
        ''' receive-and-send-back round trip.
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
        ''' The property name is the element name on the wire and must match the service's contract
        ''' under the namespace above. After a rename, the incoming value goes to ExtensionData and
        ''' this property stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office区分() As String
            Get
                Return Me.Office区分Field
            End Get
            Set
                ' ReferenceEquals compares instances, so an equal string held in a different
                ' instance still raises PropertyChanged.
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
                ' Nullable Equals compares values, so Nothing to Nothing, or the same number
                ' again, raises no event.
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
        
        ''' <summary>
        ''' GetInfo reads this with .Value, so Nothing makes it throw. Information is 識別力² × P × (1
        ''' − P), e.g. 識別力 1.5 at θ = 難易度 gives P = 0.5 and 2.25 × 0.25 = 0.5625.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 識別力() As System.Nullable(Of Double)
            Get
                Return Me.識別力Field
            End Get
            Set
                ' Double equality treats NaN as equal to NaN, so assigning NaN again raises no
                ' event.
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
        
        ''' <summary>
        ''' This has three states: True, False, or Nothing when no value was sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 除外() As System.Nullable(Of Boolean)
            Get
                Return Me.除外Field
            End Get
            Set
                If (Me.除外Field.Equals(value) <> true) Then
                    Me.除外Field = value
                    Me.RaisePropertyChanged("除外")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' GetInfo and 目標正答確率能力値 both read this with .Value, so it must be set before either is
        ''' used.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 難易度() As System.Nullable(Of Double)
            Get
                Return Me.難易度Field
            End Get
            Set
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
                If (Me.難易度誤差Field.Equals(value) <> true) Then
                    Me.難易度誤差Field = value
                    Me.RaisePropertyChanged("難易度誤差")
                End If
            End Set
        End Property
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the field VB declares for the event. Copying it first means
            ' the null check and the call use the same delegate, even if a handler is removed in
            ' between.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the new value is stored and nothing is raised.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''There are no comments for アップデート in the schema.
    '''</summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="アップデート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class アップデート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Follows the same pattern as アイテム: kept out of binary serialization and reached through
        ''' ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' This is a plain Integer, so it reads 0 when the service omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデートIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アップデート区分Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nothing when no time was sent. The setter's Date equality compares ticks only, so
        ''' changing just the Kind raises no event.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Without DataMember this flag is never sent to or read from the service, and it is False
        ''' on every record received. It raises no PropertyChanged. As an auto-property of a
        ''' Serializable class, its field is still included in binary serialization.
        ''' </summary>
        Public Property 同期済 As Boolean

        ''' <summary>
        ''' The data-contract serializer does not run this, so received objects get only what the
        ''' wire carries.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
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
                ' Assigning the current ID again raises no event.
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
                ' This is a reference comparison again: the same text in a different string
                ' instance still raises PropertyChanged.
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
                If (Object.ReferenceEquals(Me.重要度Field, value) <> true) Then
                    Me.重要度Field = value
                    Me.RaisePropertyChanged("重要度")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setters call this only after the stored value changed. Being Protected, derived
        ''' classes can raise it for their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

End Namespace
