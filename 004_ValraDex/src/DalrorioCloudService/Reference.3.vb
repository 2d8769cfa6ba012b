' Client-side data contracts that carry question data between this program and a WCF service:
' DataContractSerializer fills them from a service reply, and callers read or change them through
' their properties. QuestionData is the outer container and holds one array for each of eleven
' element types. 問題 and 問題エリア are two of those element types: 問題 in turn holds arrays of 問題スライド
' and 設問, while each 問題エリア points at a single 問題スライド. All three classes follow one pattern: a
' private backing field per member, a property marked as a data member, a setter that raises
' PropertyChanged only when the value differs, and an ExtensionData slot for members this client
' does not know. No call order is required, because the objects only hold state.
Namespace DalrorioCloudService
    
    ''' <summary>
    ''' The serializer matches incoming XML against the contract name and namespace given in the
    ''' attribute, not against the class name. Renaming the class therefore leaves the contract
    ''' intact, but changing either string stops a reply from binding to this type. Serializable
    ''' also lets the legacy formatters copy the object field by field, which is why the fields
    ''' carry OptionalField and NonSerialized markers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="QuestionData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class QuestionData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds XML elements that arrived in a reply but match no data member here, so that
        ''' sending the same object back can write them out again. NonSerialized keeps the legacy
        ''' formatters from copying it; DataContractSerializer reaches it through the ExtensionData
        ''' property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a legacy-formatted stream that lacks this field deserialize without
        ''' error, leaving the array Nothing. Each array field here starts as Nothing rather than as
        ''' an empty array, so readers must check for Nothing before looping over it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題Field() As 問題
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題エリアField() As 問題エリア
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題スライドField() As 問題スライド
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習分野Field() As 学習分野
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問Field() As 設問
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問判定Field() As 設問判定
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問基準Field() As 設問基準
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問設定Field() As 設問設定
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価スキルField() As 評価スキル
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 評価タスクField() As 評価タスク
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 関連問題Field() As 関連問題
        
        ''' <summary>
        ''' Browsable(false) hides this property from property grids. The setter stores the value
        ''' with no comparison and raises no PropertyChanged, unlike every data member setter in
        ''' these three classes.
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
        ''' DataMember with no Name makes the property name itself the element name on the wire, so
        ''' renaming this property, or any other data member here, changes the contract and the
        ''' service's element will no longer bind. With no Order given, DataContractSerializer
        ''' writes and expects members in ordinal alphabetical order of these names, not in the
        ''' order they appear in this file.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題() As 問題()
            Get
                Return Me.問題Field
            End Get
            Set
                ' The guard compares references, not contents. Assigning the same array instance
                ' raises nothing, while assigning a new array with identical elements raises
                ' PropertyChanged. Changing an element inside the current array also raises
                ' nothing, because the field's reference stays the same.
                If (Object.ReferenceEquals(Me.問題Field, value) <> true) Then
                    Me.問題Field = value
                    Me.RaisePropertyChanged("問題")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題エリア() As 問題エリア()
            Get
                Return Me.問題エリアField
            End Get
            Set
                If (Object.ReferenceEquals(Me.問題エリアField, value) <> true) Then
                    Me.問題エリアField = value
                    Me.RaisePropertyChanged("問題エリア")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題スライド() As 問題スライド()
            Get
                Return Me.問題スライドField
            End Get
            Set
                If (Object.ReferenceEquals(Me.問題スライドField, value) <> true) Then
                    Me.問題スライドField = value
                    Me.RaisePropertyChanged("問題スライド")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習分野() As 学習分野()
            Get
                Return Me.学習分野Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.学習分野Field, value) <> true) Then
                    Me.学習分野Field = value
                    Me.RaisePropertyChanged("学習分野")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問() As 設問()
            Get
                Return Me.設問Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.設問Field, value) <> true) Then
                    Me.設問Field = value
                    Me.RaisePropertyChanged("設問")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問判定() As 設問判定()
            Get
                Return Me.設問判定Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.設問判定Field, value) <> true) Then
                    Me.設問判定Field = value
                    Me.RaisePropertyChanged("設問判定")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問基準() As 設問基準()
            Get
                Return Me.設問基準Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.設問基準Field, value) <> true) Then
                    Me.設問基準Field = value
                    Me.RaisePropertyChanged("設問基準")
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
        Public Property 評価スキル() As 評価スキル()
            Get
                Return Me.評価スキルField
            End Get
            Set
                If (Object.ReferenceEquals(Me.評価スキルField, value) <> true) Then
                    Me.評価スキルField = value
                    Me.RaisePropertyChanged("評価スキル")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 評価タスク() As 評価タスク()
            Get
                Return Me.評価タスクField
            End Get
            Set
                If (Object.ReferenceEquals(Me.評価タスクField, value) <> true) Then
                    Me.評価タスクField = value
                    Me.RaisePropertyChanged("評価タスク")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 関連問題() As 関連問題()
            Get
                Return Me.関連問題Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.関連問題Field, value) <> true) Then
                    Me.関連問題Field = value
                    Me.RaisePropertyChanged("関連問題")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic's RaiseEvent does nothing when no handler is attached, so the setters
        ''' behave the same whether or not anything listens. Handlers receive the changed object
        ''' itself as sender.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each data member setter calls this after writing its field, so a handler that reads the
        ''' property back sees the new value. Handlers run synchronously on the setter's thread; if
        ''' one throws, the exception leaves the setter with the field already changed. Being
        ''' Protected, it can also be called from a derived class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new event argument is built for each change. The name passed is the string literal
            ' written in each setter, so it must be edited by hand whenever a property is renamed,
            ' or listeners will watch a name that is never raised.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="問題", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class 問題
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every field in 問題 is OptionalField. A legacy-formatted stream that lacks any of them
        ''' deserializes with that field at its default: Nothing for strings, arrays and nullable
        ''' values, and 0 for 問題IDField.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg3Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg4Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Arg5Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OfficeVersionConstraintField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SimulationArgmentsRemoveField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SimulationArgmentsSetupField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SimulationArgments判定Field As String
        
        ''' <summary>
        ''' Nullable(Of Boolean) keeps "absent" apart from False. A missing or nil element leaves
        ''' HasValue False, so code that reads it must decide what no value means instead of relying
        ''' on the default False of a plain Boolean.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Simulationコメントを表示しないField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Simulation基準IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アプリケーション区分Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private タスクバーを表示Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ファイル名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 再起動Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 出題しないField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Unlike the nullable fields around it, 問題IDField is a plain Integer. A reply without this
        ''' element leaves it at 0, which cannot be told apart from a real ID of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        ''' <summary>
        ''' This array and 設問Field below are held by reference. The property setters store the
        ''' caller's array itself, so a caller that keeps the array it passed in shares it with this
        ''' object, and later edits to its elements show up here without any event.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題スライドField() As 問題スライド
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題文Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題文フォントField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習内容Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習分野IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 表示順Field As System.Nullable(Of Single)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 設問Field() As 設問
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 課題ファイル名Field As String
        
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
                ' String members are compared by reference, not by text. Assigning a string with
                ' the same characters but built at run time, for example by concatenation, still
                ' raises PropertyChanged. Assigning Nothing over Nothing raises nothing.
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
        Public Property Arg3() As String
            Get
                Return Me.Arg3Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Arg3Field, value) <> true) Then
                    Me.Arg3Field = value
                    Me.RaisePropertyChanged("Arg3")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Arg4() As String
            Get
                Return Me.Arg4Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Arg4Field, value) <> true) Then
                    Me.Arg4Field = value
                    Me.RaisePropertyChanged("Arg4")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Arg5() As String
            Get
                Return Me.Arg5Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.Arg5Field, value) <> true) Then
                    Me.Arg5Field = value
                    Me.RaisePropertyChanged("Arg5")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property OfficeVersionConstraint() As String
            Get
                Return Me.OfficeVersionConstraintField
            End Get
            Set
                If (Object.ReferenceEquals(Me.OfficeVersionConstraintField, value) <> true) Then
                    Me.OfficeVersionConstraintField = value
                    Me.RaisePropertyChanged("OfficeVersionConstraint")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The element name on the wire is exactly this property name, spelling included.
        ''' Correcting the spelling here alone would make the serializer look for a different
        ''' element, and the value from the service would stay Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SimulationArgmentsRemove() As String
            Get
                Return Me.SimulationArgmentsRemoveField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SimulationArgmentsRemoveField, value) <> true) Then
                    Me.SimulationArgmentsRemoveField = value
                    Me.RaisePropertyChanged("SimulationArgmentsRemove")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SimulationArgmentsSetup() As String
            Get
                Return Me.SimulationArgmentsSetupField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SimulationArgmentsSetupField, value) <> true) Then
                    Me.SimulationArgmentsSetupField = value
                    Me.RaisePropertyChanged("SimulationArgmentsSetup")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SimulationArgments判定() As String
            Get
                Return Me.SimulationArgments判定Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.SimulationArgments判定Field, value) <> true) Then
                    Me.SimulationArgments判定Field = value
                    Me.RaisePropertyChanged("SimulationArgments判定")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Simulationコメントを表示しない() As System.Nullable(Of Boolean)
            Get
                Return Me.Simulationコメントを表示しないField
            End Get
            Set
                ' Value-type members use Equals instead of ReferenceEquals. For Nullable(Of
                ' Boolean), Equals is True when both sides lack a value or both hold the same
                ' value. Going from Nothing to False therefore raises PropertyChanged, while
                ' setting False over False, or Nothing over Nothing, does not.
                If (Me.Simulationコメントを表示しないField.Equals(value) <> true) Then
                    Me.Simulationコメントを表示しないField = value
                    Me.RaisePropertyChanged("Simulationコメントを表示しない")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Simulation基準ID() As String
            Get
                Return Me.Simulation基準IDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Simulation基準IDField, value) <> true) Then
                    Me.Simulation基準IDField = value
                    Me.RaisePropertyChanged("Simulation基準ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アプリケーション区分() As System.Nullable(Of Integer)
            Get
                Return Me.アプリケーション区分Field
            End Get
            Set
                If (Me.アプリケーション区分Field.Equals(value) <> true) Then
                    Me.アプリケーション区分Field = value
                    Me.RaisePropertyChanged("アプリケーション区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property タスクバーを表示() As System.Nullable(Of Boolean)
            Get
                Return Me.タスクバーを表示Field
            End Get
            Set
                If (Me.タスクバーを表示Field.Equals(value) <> true) Then
                    Me.タスクバーを表示Field = value
                    Me.RaisePropertyChanged("タスクバーを表示")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ファイル名() As String
            Get
                Return Me.ファイル名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.ファイル名Field, value) <> true) Then
                    Me.ファイル名Field = value
                    Me.RaisePropertyChanged("ファイル名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 再起動() As System.Nullable(Of Boolean)
            Get
                Return Me.再起動Field
            End Get
            Set
                If (Me.再起動Field.Equals(value) <> true) Then
                    Me.再起動Field = value
                    Me.RaisePropertyChanged("再起動")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 出題しない() As System.Nullable(Of Boolean)
            Get
                Return Me.出題しないField
            End Get
            Set
                If (Me.出題しないField.Equals(value) <> true) Then
                    Me.出題しないField = value
                    Me.RaisePropertyChanged("出題しない")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題ID() As Integer
            Get
                Return Me.問題IDField
            End Get
            Set
                ' Integer.Equals compares by value. With the field at 0, setting 0 raises nothing,
                ' while setting 5 raises PropertyChanged once, after the field already holds 5.
                If (Me.問題IDField.Equals(value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題スライド() As 問題スライド()
            Get
                Return Me.問題スライドField
            End Get
            Set
                If (Object.ReferenceEquals(Me.問題スライドField, value) <> true) Then
                    Me.問題スライドField = value
                    Me.RaisePropertyChanged("問題スライド")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題文フォント() As String
            Get
                Return Me.問題文フォントField
            End Get
            Set
                If (Object.ReferenceEquals(Me.問題文フォントField, value) <> true) Then
                    Me.問題文フォントField = value
                    Me.RaisePropertyChanged("問題文フォント")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習分野ID() As System.Nullable(Of Integer)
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
        Public Property 表示順() As System.Nullable(Of Single)
            Get
                Return Me.表示順Field
            End Get
            Set
                ' 表示順 is a Nullable(Of Single), and Equals compares the stored Single values
                ' exactly. Setting 1.0 over 1.0 raises nothing, but a result that differs only in
                ' its last bit counts as a change. Single.Equals treats NaN as equal to NaN, so
                ' assigning NaN twice raises only once.
                If (Me.表示順Field.Equals(value) <> true) Then
                    Me.表示順Field = value
                    Me.RaisePropertyChanged("表示順")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 設問() As 設問()
            Get
                Return Me.設問Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.設問Field, value) <> true) Then
                    Me.設問Field = value
                    Me.RaisePropertyChanged("設問")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 課題ファイル名() As String
            Get
                Return Me.課題ファイル名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.課題ファイル名Field, value) <> true) Then
                    Me.課題ファイル名Field = value
                    Me.RaisePropertyChanged("課題ファイル名")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' This element type links to a slide both by object and by number: 問題スライド holds a reference,
    ''' while 問題スライドID holds an Integer, and 問題ID and 科目ID name the owner by value. Nothing in this
    ''' class keeps the reference and the IDs consistent, so code that changes one must set the
    ''' others itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="問題エリア", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 問題エリア
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private エリアField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題エリアIDField As String
        
        ''' <summary>
        ''' This field holds a single 問題スライド, not an array as in QuestionData and 問題, so the wire
        ''' carries one nested element. When the reply omits it, the field stays Nothing even if
        ''' 問題スライドIDField holds a number.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題スライドField As 問題スライド
        
        ''' <summary>
        ''' A plain Integer like 問題IDField: an absent element leaves it at 0 rather than at no
        ''' value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題スライドIDField As Integer
        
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
        Public Property エリア() As String
            Get
                Return Me.エリアField
            End Get
            Set
                If (Object.ReferenceEquals(Me.エリアField, value) <> true) Then
                    Me.エリアField = value
                    Me.RaisePropertyChanged("エリア")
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
        Public Property 問題エリアID() As String
            Get
                Return Me.問題エリアIDField
            End Get
            Set
                ' 問題エリアID is a String while the other IDs in this class are Integer. Its setter
                ' compares by reference, so an equal ID string from a different instance still
                ' raises PropertyChanged.
                If (Object.ReferenceEquals(Me.問題エリアIDField, value) <> true) Then
                    Me.問題エリアIDField = value
                    Me.RaisePropertyChanged("問題エリアID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題スライド() As 問題スライド
            Get
                Return Me.問題スライドField
            End Get
            Set
                ' Replacing the slide reference raises PropertyChanged for 問題スライド only. No event
                ' is raised for 問題スライドID, so a handler watching the ID is not told that the linked
                ' object changed.
                If (Object.ReferenceEquals(Me.問題スライドField, value) <> true) Then
                    Me.問題スライドField = value
                    Me.RaisePropertyChanged("問題スライド")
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
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class has its own copy of this helper and raises only its own event. A listener on
        ''' a QuestionData is told when an array reference is replaced, not when a property changes
        ''' inside a 問題エリア that one of its arrays holds.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
