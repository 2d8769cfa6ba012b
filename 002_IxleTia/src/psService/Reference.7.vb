' Defines three data-contract classes that DataContractSerializer reads and writes through their
' DataMember properties, while SerializableAttribute also lets formatter-based serialization work
' on their private fields. Each class keeps one backing field per property and a private
' ExtensionDataObject that holds any incoming members the class does not declare, so they can be
' written back out unchanged. Each class also has a PropertyChanged event that a setter raises
' only when it actually replaces its stored value. The two CALログForCAL分析ツール classes hold other
' contract types and an array of 学習科目ログ, while CALログ is a flat record of strings and nullable
' numbers, flags and a date. The objects are plain property bags, so no call order is required.
Option Strict On
Option Explicit On


Namespace psService
    
    ''' <summary>
    ''' The Name in DataContractAttribute is what goes on the wire, not the VB class name, so the
    ''' class can be renamed locally only if Name stays the same. DataContractSerializer matches
    ''' elements by both name and namespace, so the Namespace argument must match what the other
    ''' side uses. DebuggerStepThrough makes the debugger step over these accessors instead of into
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CALログForCAL分析ツール", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class CALログForCAL分析ツール
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized leaves this store out of formatter-based serialization. Only the
        ''' DataContractSerializer path round-trips the unknown members captured here.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this
        ''' field, which then stays Nothing. The formatter path keys on these private field names,
        ''' including the Field suffix, while the data-contract path keys on the property names.
        ''' Renaming a field therefore changes one format but not the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATログ_最初Field As CATログ
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATログ_最後Field As CATログ
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別子Field As 利用者識別子
        
        ''' <summary>
        ''' The field stores the array reference itself, so a caller that gets it from the getter
        ''' shares the same array with this object.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習科目ログcField() As 学習科目ログ
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' On read, DataContractSerializer puts members it cannot map into this object, and on
        ''' write it emits them again. This lets a message from a contract with extra members pass
        ''' through this class without losing them. The setter raises no PropertyChanged, unlike
        ''' every other setter here, and Browsable(false) keeps the property out of designer
        ''' property grids.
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
        ''' DataMember has no Name or Order here, so the property name is the element name and
        ''' members are written in ordinal alphabetical order; renaming the property changes the
        ''' wire format. IsRequired defaults to False, so a message without this element leaves the
        ''' field at Nothing instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATログ_最初() As CATログ
            Get
                Return Me.CATログ_最初Field
            End Get
            Set
                ' The test is reference identity. Assigning the same instance does nothing, while
                ' a different instance raises the event even if it holds equal data. Assigning
                ' Nothing when the field is already Nothing is also silent, because
                ' ReferenceEquals(Nothing, Nothing) is True.
                If (Object.ReferenceEquals(Me.CATログ_最初Field, value) <> true) Then
                    Me.CATログ_最初Field = value
                    ' The event name is a string literal, so renaming the property without
                    ' changing this text leaves listeners watching a name that is never raised.
                    Me.RaisePropertyChanged("CATログ_最初")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATログ_最後() As CATログ
            Get
                Return Me.CATログ_最後Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CATログ_最後Field, value) <> true) Then
                    Me.CATログ_最後Field = value
                    Me.RaisePropertyChanged("CATログ_最後")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office区分() As String
            Get
                Return Me.Office区分Field
            End Get
            Set
                ' For strings this test is stricter than text equality. Suppose the field holds
                ' "A" built at run time, for example read from a stream; assigning the literal "A"
                ' gives ReferenceEquals False, so the field is replaced and the event fires
                ' although the text is unchanged. Two identical literals are interned to one
                ' instance and raise nothing.
                If (Object.ReferenceEquals(Me.Office区分Field, value) <> true) Then
                    Me.Office区分Field = value
                    Me.RaisePropertyChanged("Office区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者識別子() As 利用者識別子
            Get
                Return Me.利用者識別子Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者識別子Field, value) <> true) Then
                    Me.利用者識別子Field = value
                    Me.RaisePropertyChanged("利用者識別子")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習科目ログc() As 学習科目ログ()
            Get
                Return Me.学習科目ログcField
            End Get
            Set
                ' Replacing the array with a new array of equal contents raises the event. Sorting
                ' or overwriting elements of the current array never passes through this setter,
                ' so it raises nothing.
                If (Object.ReferenceEquals(Me.学習科目ログcField, value) <> true) Then
                    Me.学習科目ログcField = value
                    Me.RaisePropertyChanged("学習科目ログc")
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
        ''' Handlers run synchronously on the thread that called the setter, before the setter
        ''' returns. An exception thrown by a handler therefore surfaces from the property
        ''' assignment, after the new value is already stored.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work without
        ''' subscribers, including while DataContractSerializer fills the object through these
        ''' properties. A new PropertyChangedEventArgs is allocated on each call. The method is
        ''' Protected, so a derived class can raise the event for properties it adds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the same members as CALログForCAL分析ツール plus CATログ_最高, under its own contract Name. The
    ''' two classes share no base type here, so an instance of one cannot be passed where the other
    ''' is expected. Members must be copied across one by one.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CALログForCAL分析ツール2", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class CALログForCAL分析ツール2
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each instance has its own extension store. Copying properties from a CALログForCAL分析ツール
        ''' into this class does not carry that object's unknown members across.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATログ_最初Field As CATログ
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATログ_最後Field As CATログ
        
        ''' <summary>
        ''' This is the member that exists here and not in CALログForCAL分析ツール. Like the other fields,
        ''' it is optional for formatter-based reads, so a stream written from the six-member shape
        ''' leaves it Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATログ_最高Field As CATログ
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別子Field As 利用者識別子
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習科目ログcField() As 学習科目ログ
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Works like the ExtensionData of the first class. A message carrying members this class
        ''' lacks keeps them here, so they are written back out unchanged.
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
        Public Property CATログ_最初() As CATログ
            Get
                Return Me.CATログ_最初Field
            End Get
            Set
                ' The setter uses the same reference test as in the first class, so two distinct
                ' CATログ instances always count as different, whatever their contents.
                If (Object.ReferenceEquals(Me.CATログ_最初Field, value) <> true) Then
                    Me.CATログ_最初Field = value
                    Me.RaisePropertyChanged("CATログ_最初")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATログ_最後() As CATログ
            Get
                Return Me.CATログ_最後Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CATログ_最後Field, value) <> true) Then
                    Me.CATログ_最後Field = value
                    Me.RaisePropertyChanged("CATログ_最後")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The only data member absent from CALログForCAL分析ツール. IsRequired is False, so a message
        ''' from a sender whose contract lacks this element leaves it Nothing rather than failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATログ_最高() As CATログ
            Get
                Return Me.CATログ_最高Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.CATログ_最高Field, value) <> true) Then
                    Me.CATログ_最高Field = value
                    Me.RaisePropertyChanged("CATログ_最高")
                End If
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
        Public Property 利用者識別子() As 利用者識別子
            Get
                Return Me.利用者識別子Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者識別子Field, value) <> true) Then
                    Me.利用者識別子Field = value
                    Me.RaisePropertyChanged("利用者識別子")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習科目ログc() As 学習科目ログ()
            Get
                Return Me.学習科目ログcField
            End Get
            Set
                ' Assigning the array this property already holds is silent, even if its elements
                ' were changed in between. Only a different array reference raises the event.
                If (Object.ReferenceEquals(Me.学習科目ログcField, value) <> true) Then
                    Me.学習科目ログcField = value
                    Me.RaisePropertyChanged("学習科目ログc")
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This event path is independent of the first class's, so handlers attached to one class's
        ''' instances never see changes made on the other.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A flat record whose members are all strings or Nullable values, except CALログID. The setters
    ''' choose their equality test by type: reference identity for strings, and Equals for Integer
    ''' and Nullable members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CALログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class CALログ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' A plain Integer, so a new object or a message without this element yields 0 rather than
        ''' Nothing. This field alone cannot tell a missing ID from an ID of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CALログIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAL問題数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAL習熟度AField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAL習熟度BField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DField As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DalrorioUniqueKeyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケートIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリアField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ハンドルネームField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナスポイントField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 削除Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習時間_秒Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習科目ログIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nullable(Of Date), so a missing element leaves Nothing rather than DateTime.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習開始時刻Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 氏名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定値コースField As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定値利用者Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定有効コースField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定有効利用者Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率結果Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前CATログIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前CAT偏差値Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前CAT指定有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前CAT能力Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度AField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度BField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 集計単位1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 集計単位2Field As String
        
        ''' <summary>
        ''' Round-trips members this class does not declare, as in the other two classes. It is the
        ''' only property here whose setter raises no event.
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
        Public Property CALログID() As Integer
            Get
                Return Me.CALログIDField
            End Get
            Set
                ' Integer.Equals compares values, so setting 5 over 5 raises nothing. Unlike the
                ' Nullable members, this field has no Nothing state.
                If (Me.CALログIDField.Equals(value) <> true) Then
                    Me.CALログIDField = value
                    Me.RaisePropertyChanged("CALログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CAL問題数() As System.Nullable(Of Integer)
            Get
                Return Me.CAL問題数Field
            End Get
            Set
                ' The Nullable Equals works like this. If the field is Nothing and 0 is assigned,
                ' Equals returns False because the field has no value and 0 is not Nothing, so the
                ' event fires. Assigning Nothing again then returns True and stays silent. If the
                ' field holds 3 and 3 is assigned, Equals is True and no event fires.
                If (Me.CAL問題数Field.Equals(value) <> true) Then
                    Me.CAL問題数Field = value
                    Me.RaisePropertyChanged("CAL問題数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CAL習熟度A() As System.Nullable(Of Integer)
            Get
                Return Me.CAL習熟度AField
            End Get
            Set
                If (Me.CAL習熟度AField.Equals(value) <> true) Then
                    Me.CAL習熟度AField = value
                    Me.RaisePropertyChanged("CAL習熟度A")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CAL習熟度B() As System.Nullable(Of Integer)
            Get
                Return Me.CAL習熟度BField
            End Get
            Set
                If (Me.CAL習熟度BField.Equals(value) <> true) Then
                    Me.CAL習熟度BField = value
                    Me.RaisePropertyChanged("CAL習熟度B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property D() As System.Nullable(Of Double)
            Get
                Return Me.DField
            End Get
            Set
                If (Me.DField.Equals(value) <> true) Then
                    Me.DField = value
                    Me.RaisePropertyChanged("D")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DalrorioUniqueKey() As String
            Get
                Return Me.DalrorioUniqueKeyField
            End Get
            Set
                ' A string member, so the setter uses reference identity rather than text
                ' comparison, like the other String properties in this class.
                If (Object.ReferenceEquals(Me.DalrorioUniqueKeyField, value) <> true) Then
                    Me.DalrorioUniqueKeyField = value
                    Me.RaisePropertyChanged("DalrorioUniqueKey")
                End If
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
        Public Property アンケートID() As System.Nullable(Of Integer)
            Get
                Return Me.アンケートIDField
            End Get
            Set
                If (Me.アンケートIDField.Equals(value) <> true) Then
                    Me.アンケートIDField = value
                    Me.RaisePropertyChanged("アンケートID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クリア() As System.Nullable(Of Integer)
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
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                ' Identical text in a different string instance still counts as a change here.
                ' Comparing the old and new text is left to the handler.
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクール区分() As String
            Get
                Return Me.スクール区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクール区分Field, value) <> true) Then
                    Me.スクール区分Field = value
                    Me.RaisePropertyChanged("スクール区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ハンドルネーム() As String
            Get
                Return Me.ハンドルネームField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ハンドルネームField, value) <> true) Then
                    Me.ハンドルネームField = value
                    Me.RaisePropertyChanged("ハンドルネーム")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ボーナスポイント() As System.Nullable(Of Integer)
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As System.Nullable(Of Integer)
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
        Public Property 利用者識別区分() As String
            Get
                Return Me.利用者識別区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者識別区分Field, value) <> true) Then
                    Me.利用者識別区分Field = value
                    Me.RaisePropertyChanged("利用者識別区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 削除() As System.Nullable(Of Boolean)
            Get
                Return Me.削除Field
            End Get
            Set
                ' A three-state flag in which Nothing, False and True are all distinct. Moving
                ' from Nothing to False raises the event, although a caller using
                ' GetValueOrDefault would read both as False.
                If (Me.削除Field.Equals(value) <> true) Then
                    Me.削除Field = value
                    Me.RaisePropertyChanged("削除")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題数() As System.Nullable(Of Integer)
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
        Public Property 学習時間_秒() As System.Nullable(Of Integer)
            Get
                Return Me.学習時間_秒Field
            End Get
            Set
                If (Me.学習時間_秒Field.Equals(value) <> true) Then
                    Me.学習時間_秒Field = value
                    Me.RaisePropertyChanged("学習時間_秒")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習科目ログID() As System.Nullable(Of Integer)
            Get
                Return Me.学習科目ログIDField
            End Get
            Set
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
                ' DateTime.Equals compares ticks only. A value that differs from the stored one
                ' only in Kind, for example Utc versus Local with the same ticks, counts as equal,
                ' so the old value keeps its old Kind and no event is raised.
                If (Me.学習開始時刻Field.Equals(value) <> true) Then
                    Me.学習開始時刻Field = value
                    Me.RaisePropertyChanged("学習開始時刻")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 氏名() As String
            Get
                Return Me.氏名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.氏名Field, value) <> true) Then
                    Me.氏名Field = value
                    Me.RaisePropertyChanged("氏名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率() As System.Nullable(Of Double)
            Get
                Return Me.目標正答確率Field
            End Get
            Set
                ' For Double, Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. Storing
                ' NaN twice raises the event once, and assigning -0.0 over 0.0 leaves 0.0 in the
                ' field.
                If (Me.目標正答確率Field.Equals(value) <> true) Then
                    Me.目標正答確率Field = value
                    Me.RaisePropertyChanged("目標正答確率")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定値コース() As System.Nullable(Of Double)
            Get
                Return Me.目標正答確率指定値コースField
            End Get
            Set
                If (Me.目標正答確率指定値コースField.Equals(value) <> true) Then
                    Me.目標正答確率指定値コースField = value
                    Me.RaisePropertyChanged("目標正答確率指定値コース")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定値利用者() As System.Nullable(Of Double)
            Get
                Return Me.目標正答確率指定値利用者Field
            End Get
            Set
                If (Me.目標正答確率指定値利用者Field.Equals(value) <> true) Then
                    Me.目標正答確率指定値利用者Field = value
                    Me.RaisePropertyChanged("目標正答確率指定値利用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定有効() As System.Nullable(Of Boolean)
            Get
                Return Me.目標正答確率指定有効Field
            End Get
            Set
                ' Each Nullable(Of Boolean) member is set on its own. No setter in this class
                ' reads or changes any other member, so keeping related members consistent is up
                ' to the code that fills the object.
                If (Me.目標正答確率指定有効Field.Equals(value) <> true) Then
                    Me.目標正答確率指定有効Field = value
                    Me.RaisePropertyChanged("目標正答確率指定有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定有効コース() As System.Nullable(Of Boolean)
            Get
                Return Me.目標正答確率指定有効コースField
            End Get
            Set
                If (Me.目標正答確率指定有効コースField.Equals(value) <> true) Then
                    Me.目標正答確率指定有効コースField = value
                    Me.RaisePropertyChanged("目標正答確率指定有効コース")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定有効利用者() As System.Nullable(Of Boolean)
            Get
                Return Me.目標正答確率指定有効利用者Field
            End Get
            Set
                If (Me.目標正答確率指定有効利用者Field.Equals(value) <> true) Then
                    Me.目標正答確率指定有効利用者Field = value
                    Me.RaisePropertyChanged("目標正答確率指定有効利用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率結果() As System.Nullable(Of Double)
            Get
                Return Me.目標正答確率結果Field
            End Get
            Set
                ' Uses the same Double Equals test as the other Double members, so a recomputed
                ' value that differs only in its last bits still counts as a change and raises the
                ' event.
                If (Me.目標正答確率結果Field.Equals(value) <> true) Then
                    Me.目標正答確率結果Field = value
                    Me.RaisePropertyChanged("目標正答確率結果")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前CATログID() As System.Nullable(Of Integer)
            Get
                Return Me.直前CATログIDField
            End Get
            Set
                ' Like the other Nullable(Of Integer) members, this field tells a missing value
                ' (Nothing) apart from 0, which the non-nullable CALログID cannot.
                If (Me.直前CATログIDField.Equals(value) <> true) Then
                    Me.直前CATログIDField = value
                    Me.RaisePropertyChanged("直前CATログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前CAT偏差値() As System.Nullable(Of Double)
            Get
                Return Me.直前CAT偏差値Field
            End Get
            Set
                If (Me.直前CAT偏差値Field.Equals(value) <> true) Then
                    Me.直前CAT偏差値Field = value
                    Me.RaisePropertyChanged("直前CAT偏差値")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前CAT指定有効() As System.Nullable(Of Boolean)
            Get
                Return Me.直前CAT指定有効Field
            End Get
            Set
                If (Me.直前CAT指定有効Field.Equals(value) <> true) Then
                    Me.直前CAT指定有効Field = value
                    Me.RaisePropertyChanged("直前CAT指定有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前CAT能力() As System.Nullable(Of Double)
            Get
                Return Me.直前CAT能力Field
            End Get
            Set
                If (Me.直前CAT能力Field.Equals(value) <> true) Then
                    Me.直前CAT能力Field = value
                    Me.RaisePropertyChanged("直前CAT能力")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' A string identifier compared by reference. A different instance holding the same
                ' text raises the event and replaces the stored reference.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度A() As System.Nullable(Of Integer)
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
        Public Property 習熟度B() As System.Nullable(Of Integer)
            Get
                Return Me.習熟度BField
            End Get
            Set
                If (Me.習熟度BField.Equals(value) <> true) Then
                    Me.習熟度BField = value
                    Me.RaisePropertyChanged("習熟度B")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 集計単位1() As String
            Get
                Return Me.集計単位1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.集計単位1Field, value) <> true) Then
                    ' Both 集計単位 members are plain strings with no validation in the setter. Any
                    ' text, empty text or Nothing is stored as given.
                    Me.集計単位1Field = value
                    Me.RaisePropertyChanged("集計単位1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 集計単位2() As String
            Get
                Return Me.集計単位2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.集計単位2Field, value) <> true) Then
                    Me.集計単位2Field = value
                    Me.RaisePropertyChanged("集計単位2")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The event is implemented through INotifyPropertyChanged, so data-binding code can
        ''' subscribe without knowing this class. It is raised for every data member but never for
        ''' ExtensionData.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter calls this only after its field is assigned, so a handler that reads the
        ''' property back sees the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
