' Defines five data contract classes that carry records over DataContractSerializer and are also
' marked Serializable for binary formatters. Each class follows one pattern: private backing
' fields hold the state, DataMember properties expose it on the wire, and each setter compares the
' incoming value with the stored one and calls RaisePropertyChanged only when they differ, so
' listeners hear only about real changes. ExtensionData holds any members a received message
' carries that a class does not declare, so a read-modify-send round trip keeps them. Four classes
' hold both a 利用者 object and a separate 利用者ID value; no setter synchronizes the two, so callers
' must keep them consistent.
Namespace psService
    
    ''' <summary>
    ''' The explicit Name and Namespace fix the contract identity on the wire. Renaming the VB class
    ''' leaves serialized messages unchanged, while changing either string breaks compatibility with
    ''' the other side. DebuggerStepThrough makes the debugger step over these accessors instead of
    ''' into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="クリア", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class クリア
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps binary formatters from writing the extension bag.
        ''' DataContractSerializer fills and reads it through the ExtensionData property instead,
        ''' and it stays Nothing until a received message contains unknown members.
        ''' </summary>
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets binary deserialization succeed on a stream that lacks this field,
        ''' leaving it at its default, which is 0 for an Integer.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリアIDField As Integer
        
        ''' <summary>
        ''' Nullable, so a missing date can be told apart from a real one; it stays Nothing when the
        ''' incoming data omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリア日Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As 利用者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Browsable(False) hides the bag from property grids. Unlike the data members, the setter
        ''' has no change check and raises no notification.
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
        ''' With no Name or Order given, the element name on the wire is the property name, and
        ''' DataContractSerializer writes members in ordinal alphabetical order. Renaming a property
        ''' therefore changes its element name and may change its position. The setters below are
        ''' also what the serializer calls when it reads a message into a new instance.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クリアID() As Integer
            Get
                Return Me.クリアIDField
            End Get
            Set
                ' Integer.Equals compares values, so assigning the value already stored skips both
                ' the write and the notification. For example, setting 7 when 7 is stored does
                ' nothing, while setting 8 stores it and raises the event.
                If (Me.クリアIDField.Equals(value) <> true) Then
                    Me.クリアIDField = value
                    Me.RaisePropertyChanged("クリアID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property クリア日() As System.Nullable(Of Date)
            Get
                Return Me.クリア日Field
            End Get
            Set
                ' Nullable(Of Date).Equals treats two Nothing values as equal and treats Nothing
                ' versus a date as different. Clearing an already empty value raises nothing,
                ' while going from Nothing to a date, or from a date back to Nothing, raises the
                ' event.
                If (Me.クリア日Field.Equals(value) <> true) Then
                    Me.クリア日Field = value
                    Me.RaisePropertyChanged("クリア日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者() As 利用者
            Get
                Return Me.利用者Field
            End Get
            Set
                ' Compared by reference identity, not content. Assigning a different instance
                ' raises the event even if its contents match, and assigning the same instance
                ' again does not. This setter does not update 利用者ID.
                If (Object.ReferenceEquals(Me.利用者Field, value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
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
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Strings are compared by identity here, not with string equality. A String built
                ' at runtime with the same characters as the stored one still counts as a change
                ' and raises the event. A literal assigned twice is normally the same interned
                ' instance and raises nothing the second time.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Listeners receive the property name as a string in the event args and must match it
        ''' exactly to react to a given member.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent in VB does nothing when no handler is attached, so no null check is needed.
        ''' Each string literal passed here must match its property name exactly; renaming a
        ''' property without updating its literal leaves listeners matching a name that no longer
        ''' exists. Protected, so derived classes can notify for members they add.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Same contract pattern as the class above, with ボーナスポイント, ボーナス日 and ボーナス理由 added alongside
    ''' the same 利用者, 利用者ID and 科目ID members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ボーナス", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class ボーナス
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナスIDField As Integer
        
        ''' <summary>
        ''' Nullable, so an explicit 0 and a value that was never sent stay distinct after
        ''' deserialization.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナスポイントField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナス日Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナス理由Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As 利用者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)
        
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
        Public Property ボーナスID() As Integer
            Get
                Return Me.ボーナスIDField
            End Get
            Set
                ' Value comparison, as in the other Integer setters; an unchanged ID produces no
                ' event.
                If (Me.ボーナスIDField.Equals(value) <> true) Then
                    Me.ボーナスIDField = value
                    Me.RaisePropertyChanged("ボーナスID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ボーナスポイント() As System.Nullable(Of Integer)
            Get
                Return Me.ボーナスポイントField
            End Get
            Set
                ' Example: with Nothing stored, assigning 0 makes Equals return False, so the
                ' field becomes 0 and the event fires. Assigning 0 again then finds them equal and
                ' does nothing.
                If (Me.ボーナスポイントField.Equals(value) <> true) Then
                    Me.ボーナスポイントField = value
                    Me.RaisePropertyChanged("ボーナスポイント")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ボーナス日() As System.Nullable(Of Date)
            Get
                Return Me.ボーナス日Field
            End Get
            Set
                If (Me.ボーナス日Field.Equals(value) <> true) Then
                    Me.ボーナス日Field = value
                    Me.RaisePropertyChanged("ボーナス日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ボーナス理由() As String
            Get
                Return Me.ボーナス理由Field
            End Get
            Set
                ' ReferenceEquals treats Nothing and Nothing as equal, so clearing an already
                ' empty reason raises nothing. Clearing a stored reason, or storing one over
                ' Nothing, raises the event.
                If (Object.ReferenceEquals(Me.ボーナス理由Field, value) <> true) Then
                    Me.ボーナス理由Field = value
                    Me.RaisePropertyChanged("ボーナス理由")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者() As 利用者
            Get
                Return Me.利用者Field
            End Get
            Set
                ' Replacing the 利用者 object leaves 利用者ID as it was; code that changes one must set
                ' the other itself if both are meant to agree.
                If (Object.ReferenceEquals(Me.利用者Field, value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As System.Nullable(Of Integer)
            Get
                Return Me.利用者IDField
            End Get
            Set
                ' Nullable(Of Integer).Equals: Nothing to 3 raises the event, 3 to 3 does not, and
                ' 3 to Nothing raises it again.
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
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Unlike クリア and ボーナス, this class declares 利用者ID as a plain Integer. An omitted value
    ''' therefore deserializes as 0 rather than Nothing, and the class cannot tell "not sent" from
    ''' 0. Most of its members are free-form strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="利用者科目データ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class 利用者科目データ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Carried verbatim as strings; this class does no parsing or validation of their contents,
        ''' so any format inside them is the concern of the code that reads and writes them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LearningRecordField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LearningResultField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectSettingsField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ふせんField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コメントField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As 利用者
        
        ''' <summary>
        ''' Plain Integer, not Nullable, so it defaults to 0 when a message omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題数Field As System.Nullable(Of Integer)
        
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
        
        ''' <summary>
        ''' In the alphabetical wire order, these ASCII names come before the Japanese-named
        ''' members, because ordinal comparison ranks ASCII letters below kana and kanji code
        ''' points.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LearningRecord() As String
            Get
                Return Me.LearningRecordField
            End Get
            Set
                ' Identity comparison: a string rebuilt with identical text still raises the
                ' event, so listeners may be notified without any visible change.
                If (Object.ReferenceEquals(Me.LearningRecordField, value) <> true) Then
                    Me.LearningRecordField = value
                    Me.RaisePropertyChanged("LearningRecord")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property LearningResult() As String
            Get
                Return Me.LearningResultField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LearningResultField, value) <> true) Then
                    Me.LearningResultField = value
                    Me.RaisePropertyChanged("LearningResult")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property SubjectSettings() As String
            Get
                Return Me.SubjectSettingsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubjectSettingsField, value) <> true) Then
                    Me.SubjectSettingsField = value
                    Me.RaisePropertyChanged("SubjectSettings")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ふせん() As String
            Get
                Return Me.ふせんField
            End Get
            Set
                ' Same identity rule as the other string setters; the event fires whenever a
                ' different String instance is assigned.
                If (Object.ReferenceEquals(Me.ふせんField, value) <> true) Then
                    Me.ふせんField = value
                    Me.RaisePropertyChanged("ふせん")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コメント() As String
            Get
                Return Me.コメントField
            End Get
            Set
                If (Object.ReferenceEquals(Me.コメントField, value) <> true) Then
                    Me.コメントField = value
                    Me.RaisePropertyChanged("コメント")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者() As 利用者
            Get
                Return Me.利用者Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者Field, value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As Integer
            Get
                Return Me.利用者IDField
            End Get
            Set
                ' Because the field cannot be Nothing, assigning 0 to a fresh instance matches the
                ' default 0 and raises no event.
                If (Me.利用者IDField.Equals(value) <> true) Then
                    Me.利用者IDField = value
                    Me.RaisePropertyChanged("利用者ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題数() As System.Nullable(Of Integer)
            Get
                Return Me.問題数Field
            End Get
            Set
                ' Nullable comparison: Nothing and 0 are different here, so moving between them
                ' raises the event.
                If (Me.問題数Field.Equals(value) <> true) Then
                    Me.問題数Field = value
                    Me.RaisePropertyChanged("問題数")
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries several counters keyed by 利用者ID, 問題ID and 科目ID. The two ID members are plain
    ''' Integers and the counters are Nullable, so missing counters stay Nothing while missing IDs
    ''' become 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="学習問題ログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class 学習問題ログ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As 利用者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        ''' <summary>
        ''' Nothing means no value was sent. VB arithmetic on Nullable values propagates Nothing, so
        ''' summing these needs care: Nothing + 5 yields Nothing, not 5.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題時間_秒Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 正答数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 解説数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 誤答数Field As System.Nullable(Of Integer)
        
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
        Public Property 利用者() As 利用者
            Get
                Return Me.利用者Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者Field, value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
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
                ' Value comparison on a non-nullable Integer; 0 is both the default and a real
                ' value, so it cannot signal absence.
                If (Me.問題IDField.Equals(value) <> true) Then
                    Me.問題IDField = value
                    Me.RaisePropertyChanged("問題ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題時間_秒() As System.Nullable(Of Integer)
            Get
                Return Me.問題時間_秒Field
            End Get
            Set
                ' Example: stored 30, assigning 30 does nothing; assigning 45 stores it and raises
                ' the event with the name "問題時間_秒".
                If (Me.問題時間_秒Field.Equals(value) <> true) Then
                    Me.問題時間_秒Field = value
                    Me.RaisePropertyChanged("問題時間_秒")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 正答数() As System.Nullable(Of Integer)
            Get
                Return Me.正答数Field
            End Get
            Set
                ' Nullable comparison: a count of 0 and Nothing are treated as different values,
                ' so each transition between them notifies.
                If (Me.正答数Field.Equals(value) <> true) Then
                    Me.正答数Field = value
                    Me.RaisePropertyChanged("正答数")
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
        Public Property 解説数() As System.Nullable(Of Integer)
            Get
                Return Me.解説数Field
            End Get
            Set
                ' Same Nullable rule as the other counters; only an actual change of value or of
                ' presence raises the event.
                If (Me.解説数Field.Equals(value) <> true) Then
                    Me.解説数Field = value
                    Me.RaisePropertyChanged("解説数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 誤答数() As System.Nullable(Of Integer)
            Get
                Return Me.誤答数Field
            End Get
            Set
                ' Counters are stored independently; nothing here checks them against each other
                ' or against any total.
                If (Me.誤答数Field.Equals(value) <> true) Then
                    Me.誤答数Field = value
                    Me.RaisePropertyChanged("誤答数")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Pairs a 利用者ID, 問題ID and 科目ID key with a String 習熟度レベル. The level is stored as text, so any
    ''' comparison or ordering of levels happens outside this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="習熟度", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class 習熟度
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerialized()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者Field As 利用者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        ''' <summary>
        ''' Free text with no validation; any set of allowed values is left to the code that writes
        ''' it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度レベルField As String
        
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
        Public Property 利用者() As 利用者
            Get
                Return Me.利用者Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者Field, value) <> true) Then
                    Me.利用者Field = value
                    Me.RaisePropertyChanged("利用者")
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
        Public Property 習熟度レベル() As String
            Get
                Return Me.習熟度レベルField
            End Get
            Set
                ' Identity comparison: assigning Nothing over a stored level raises the event, as
                ' does assigning a level over Nothing.
                If (Object.ReferenceEquals(Me.習熟度レベルField, value) <> true) Then
                    Me.習熟度レベルField = value
                    Me.RaisePropertyChanged("習熟度レベル")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged event rather than sharing a base class, so
        ''' any change to notification behavior must be repeated in all five classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only from the setters above, after the field has been written, so handlers that
        ''' read the property see the new value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
