' Declares client-side data contracts that the DataContractSerializer reads from and writes to a
' WCF service's messages: a schedule entry, a CAT settings record, a subject, and user and
' administrator login results that carry arrays of courses and subjects. Every class follows one
' pattern: a private backing field for each member, a public property marked as a data member, and
' a setter that stores the value and raises PropertyChanged only when the new value differs from
' the stored one. Each class also keeps incoming members it has no property for in ExtensionData,
' so they survive a read-modify-write round trip back to the service. The classes share no state
' and link to other contract types only through typed properties.
Option Strict On
Option Explicit On


Namespace psService
    
    ''' <summary>
    ''' The wire name and namespace come from the DataContract attribute, not from the class name,
    ''' so the Name and Namespace strings must match the service's contract exactly or incoming
    ''' elements will not bind to this type. Serializable also lets the legacy formatters handle the
    ''' type, and DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="スケジュール", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class スケジュール
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members found in a received message that this class has no property for.
        ''' NonSerialized keeps it out of the legacy formatters, while the DataContractSerializer
        ''' reaches it through IExtensibleDataObject and writes its contents back on the next send.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a legacy-formatter stream that lacks this field still deserialize,
        ''' leaving the field at its default, which is Nothing here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースField As コース
        
        ''' <summary>
        ''' Stored apart from the コース object. Setting either one never updates the other, so callers
        ''' must keep the id and the object consistent themselves.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A plain Integer, unlike the nullable members, so a message that omits this member leaves
        ''' 0 rather than Nothing, and that 0 cannot be told apart from a real zero id.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スケジュールIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スケジュール内容Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スケジュール日Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids. The setter stores whatever the
        ''' serializer hands it and raises no change event, so bindings are not told when extension
        ''' data is replaced.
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
        ''' No Name is given, so the wire element name is the property name itself. Renaming this
        ''' property changes the contract, and the service's element would then land in
        ''' ExtensionData instead of here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース() As コース
            Get
                Return Me.コースField
            End Get
            Set
                ' Reference types are compared by identity. Assigning the same instance again does
                ' nothing, but assigning a different instance with identical contents still
                ' replaces the field and raises the event.
                If (Object.ReferenceEquals(Me.コースField, value) <> true) Then
                    Me.コースField = value
                    ' Raised after the field is assigned, so handlers that read コース see the new
                    ' value. The string must equal the property name exactly for binding clients
                    ' to match it.
                    Me.RaisePropertyChanged("コース")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースID() As System.Nullable(Of Integer)
            Get
                Return Me.コースIDField
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and Nothing against a value
                ' as different. For example, Nothing then 5 raises the event, 5 then 5 does not,
                ' and 5 then Nothing raises it again.
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スケジュールID() As Integer
            Get
                Return Me.スケジュールIDField
            End Get
            Set
                ' Value comparison on a plain Integer: setting 7 over 7 is silent, and setting 0
                ' over the default 0 is silent too, so the first assignment of 0 is never
                ' announced.
                If (Me.スケジュールIDField.Equals(value) <> true) Then
                    Me.スケジュールIDField = value
                    Me.RaisePropertyChanged("スケジュールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スケジュール内容() As String
            Get
                Return Me.スケジュール内容Field
            End Get
            Set
                ' Strings go through ReferenceEquals, not a text comparison. A string built at
                ' runtime that matches the current text but is a separate instance still raises
                ' the event, while reassigning the very same instance does not.
                If (Object.ReferenceEquals(Me.スケジュール内容Field, value) <> true) Then
                    Me.スケジュール内容Field = value
                    Me.RaisePropertyChanged("スケジュール内容")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スケジュール日() As System.Nullable(Of Date)
            Get
                Return Me.スケジュール日Field
            End Get
            Set
                ' Date values compare by their ticks, so replacing a date with one at the same
                ' instant but a different Kind counts as unchanged and raises nothing.
                If (Me.スケジュール日Field.Equals(value) <> true) Then
                    Me.スケジュール日Field = value
                    Me.RaisePropertyChanged("スケジュール日")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Single raise point shared by every setter in this class. RaiseEvent does nothing when no
        ''' handler is attached, so no null check is needed. Handlers run synchronously on the
        ''' thread that called the setter. Being Protected, it lets a subclass announce changes to
        ''' its own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Every setting except the id is nullable, so Nothing marks a value the service did not send.
    ''' The class enforces no relation between a value and the flag that appears to govern it; each
    ''' member is stored independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CAT環境設定", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class CAT環境設定
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Non-nullable like スケジュールID: an absent element yields 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAT環境設定IDField As Integer
        
        ''' <summary>
        ''' Nullable Double with no range check; any value the service sends, including NaN, is
        ''' stored as is.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DField As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分相関Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分相関有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        ''' <summary>
        ''' Stored independently of ランキング上位順位; both, either or neither may be set, and nothing here
        ''' picks one over the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ランキング上位割合Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ランキング上位順位Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 収束値Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 問題制限時間有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Not tied to 目標正答確率指定有効: the value can be present while its flag is False or Nothing, and
        ''' the reverse.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前問題を出題しないField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前能力継承有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' One of three nullable flags for 終了方法. Nothing here requires exactly one, or any, of them
        ''' to be True.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 終了方法_収束値Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 終了方法_試験時間Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 終了方法_項目数Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 苦手意識と能力Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 苦手意識と能力有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' No unit conversion or range check happens here; whatever integer arrives, including zero
        ''' or a negative number, is kept.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験時間_分Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 項目数Field As System.Nullable(Of Integer)
        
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
        Public Property CAT環境設定ID() As Integer
            Get
                Return Me.CAT環境設定IDField
            End Get
            Set
                ' Integer.Equals compares values, so only a different number raises CAT環境設定ID.
                If (Me.CAT環境設定IDField.Equals(value) <> true) Then
                    Me.CAT環境設定IDField = value
                    Me.RaisePropertyChanged("CAT環境設定ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property D() As System.Nullable(Of Double)
            Get
                Return Me.DField
            End Get
            Set
                ' Nullable(Of Double).Equals falls through to Double.Equals, which counts NaN as
                ' equal to NaN. Assigning NaN twice therefore raises the event once, and 0.5 then
                ' 0.5 likewise raises nothing after the first.
                If (Me.DField.Equals(value) <> true) Then
                    Me.DField = value
                    Me.RaisePropertyChanged("D")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office区分相関() As String
            Get
                Return Me.Office区分相関Field
            End Get
            Set
                ' Identity comparison as for every String member: an equal but distinct string
                ' instance still counts as a change.
                If (Object.ReferenceEquals(Me.Office区分相関Field, value) <> true) Then
                    Me.Office区分相関Field = value
                    Me.RaisePropertyChanged("Office区分相関")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office区分相関有効() As System.Nullable(Of Boolean)
            Get
                Return Me.Office区分相関有効Field
            End Get
            Set
                ' Three states are kept apart: Nothing, True and False. Going from False to
                ' Nothing raises the event, because Nothing is not equal to False.
                If (Me.Office区分相関有効Field.Equals(value) <> true) Then
                    Me.Office区分相関有効Field = value
                    Me.RaisePropertyChanged("Office区分相関有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースID() As System.Nullable(Of Integer)
            Get
                Return Me.コースIDField
            End Get
            Set
                ' Separate from the コースID on スケジュール; the two classes share no state, so changing
                ' one never touches the other.
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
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
        Public Property ランキング上位割合() As System.Nullable(Of Double)
            Get
                Return Me.ランキング上位割合Field
            End Get
            Set
                ' 0.25 over 0.25 is silent; 0.25 over Nothing raises the event.
                If (Me.ランキング上位割合Field.Equals(value) <> true) Then
                    Me.ランキング上位割合Field = value
                    Me.RaisePropertyChanged("ランキング上位割合")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ランキング上位順位() As System.Nullable(Of Integer)
            Get
                Return Me.ランキング上位順位Field
            End Get
            Set
                ' Nothing over 10 raises the event, since a Nullable with no value never equals
                ' one that has a value.
                If (Me.ランキング上位順位Field.Equals(value) <> true) Then
                    Me.ランキング上位順位Field = value
                    Me.RaisePropertyChanged("ランキング上位順位")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 収束値() As System.Nullable(Of Double)
            Get
                Return Me.収束値Field
            End Get
            Set
                If (Me.収束値Field.Equals(value) <> true) Then
                    Me.収束値Field = value
                    Me.RaisePropertyChanged("収束値")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 問題制限時間有効() As System.Nullable(Of Boolean)
            Get
                Return Me.問題制限時間有効Field
            End Get
            Set
                If (Me.問題制限時間有効Field.Equals(value) <> true) Then
                    Me.問題制限時間有効Field = value
                    Me.RaisePropertyChanged("問題制限時間有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率() As System.Nullable(Of Double)
            Get
                Return Me.目標正答確率Field
            End Get
            Set
                ' Changing only this value leaves 目標正答確率指定有効 as it was; listeners see a single
                ' PropertyChanged for 目標正答確率.
                If (Me.目標正答確率Field.Equals(value) <> true) Then
                    Me.目標正答確率Field = value
                    Me.RaisePropertyChanged("目標正答確率")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定有効() As System.Nullable(Of Boolean)
            Get
                Return Me.目標正答確率指定有効Field
            End Get
            Set
                If (Me.目標正答確率指定有効Field.Equals(value) <> true) Then
                    Me.目標正答確率指定有効Field = value
                    Me.RaisePropertyChanged("目標正答確率指定有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前問題を出題しない() As System.Nullable(Of Boolean)
            Get
                Return Me.直前問題を出題しないField
            End Get
            Set
                If (Me.直前問題を出題しないField.Equals(value) <> true) Then
                    Me.直前問題を出題しないField = value
                    Me.RaisePropertyChanged("直前問題を出題しない")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前能力継承有効() As System.Nullable(Of Boolean)
            Get
                Return Me.直前能力継承有効Field
            End Get
            Set
                If (Me.直前能力継承有効Field.Equals(value) <> true) Then
                    Me.直前能力継承有効Field = value
                    Me.RaisePropertyChanged("直前能力継承有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 終了方法_収束値() As System.Nullable(Of Boolean)
            Get
                Return Me.終了方法_収束値Field
            End Get
            Set
                ' Setting one 終了方法 flag raises only its own event; the other two keep their values
                ' and stay silent.
                If (Me.終了方法_収束値Field.Equals(value) <> true) Then
                    Me.終了方法_収束値Field = value
                    Me.RaisePropertyChanged("終了方法_収束値")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 終了方法_試験時間() As System.Nullable(Of Boolean)
            Get
                Return Me.終了方法_試験時間Field
            End Get
            Set
                If (Me.終了方法_試験時間Field.Equals(value) <> true) Then
                    Me.終了方法_試験時間Field = value
                    Me.RaisePropertyChanged("終了方法_試験時間")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 終了方法_項目数() As System.Nullable(Of Boolean)
            Get
                Return Me.終了方法_項目数Field
            End Get
            Set
                If (Me.終了方法_項目数Field.Equals(value) <> true) Then
                    Me.終了方法_項目数Field = value
                    Me.RaisePropertyChanged("終了方法_項目数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 苦手意識と能力() As String
            Get
                Return Me.苦手意識と能力Field
            End Get
            Set
                ' A new String instance with the same text still raises 苦手意識と能力, so a client that
                ' rebuilds the text on every edit notifies on each assignment.
                If (Object.ReferenceEquals(Me.苦手意識と能力Field, value) <> true) Then
                    Me.苦手意識と能力Field = value
                    Me.RaisePropertyChanged("苦手意識と能力")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 苦手意識と能力有効() As System.Nullable(Of Boolean)
            Get
                Return Me.苦手意識と能力有効Field
            End Get
            Set
                If (Me.苦手意識と能力有効Field.Equals(value) <> true) Then
                    Me.苦手意識と能力有効Field = value
                    Me.RaisePropertyChanged("苦手意識と能力有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験時間_分() As System.Nullable(Of Integer)
            Get
                Return Me.試験時間_分Field
            End Get
            Set
                ' For example, Nothing then 30 raises the event, 30 then 30 does not, and 30 then
                ' 45 raises it again.
                If (Me.試験時間_分Field.Equals(value) <> true) Then
                    Me.試験時間_分Field = value
                    Me.RaisePropertyChanged("試験時間_分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 項目数() As System.Nullable(Of Integer)
            Get
                Return Me.項目数Field
            End Get
            Set
                If (Me.項目数Field.Equals(value) <> true) Then
                    Me.項目数Field = value
                    Me.RaisePropertyChanged("項目数")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same raise point as in スケジュール. Each class declares its own copy, so handlers attached to
        ''' one instance hear only that instance's changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups what the service returns for a user login. The user object, its id and the two arrays
    ''' are separate members, and no code here checks that they agree.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="UserLoginInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class UserLoginInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Arrays are compared by reference only, so editing elements in place raises nothing;
        ''' assign a new array to notify listeners.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CoursesField() As コース
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectsField() As 科目
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserField As 利用者
        
        ''' <summary>
        ''' Kept apart from User: setting UserID does not fill or clear the 利用者 object, and setting
        ''' User does not change this id.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserIDField As System.Nullable(Of Integer)
        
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
        Public Property Courses() As コース()
            Get
                Return Me.CoursesField
            End Get
            Set
                ' Replacing the array with the same instance is silent, even after its elements
                ' were edited; a copy or a new array raises Courses.
                If (Object.ReferenceEquals(Me.CoursesField, value) <> true) Then
                    Me.CoursesField = value
                    Me.RaisePropertyChanged("Courses")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Subjects() As 科目()
            Get
                Return Me.SubjectsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SubjectsField, value) <> true) Then
                    Me.SubjectsField = value
                    Me.RaisePropertyChanged("Subjects")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property User() As 利用者
            Get
                Return Me.UserField
            End Get
            Set
                ' Identity check: a freshly deserialized 利用者 with identical contents is still a
                ' new instance and raises User.
                If (Object.ReferenceEquals(Me.UserField, value) <> true) Then
                    Me.UserField = value
                    Me.RaisePropertyChanged("User")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property UserID() As System.Nullable(Of Integer)
            Get
                Return Me.UserIDField
            End Get
            Set
                If (Me.UserIDField.Equals(value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by all four data setters of UserLoginInfo; the property name passed in is the
        ''' only thing that tells listeners which member changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Describes one subject. Its id and name are Strings compared by reference, while
    ''' OfficeVersion and 試験 are nullable values compared by value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="科目", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 科目
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Nullable Integer, so Nothing is kept distinct from any number the service sends.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private OfficeVersionField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Remains a String, so leading zeros or letters in the id survive the trip unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目名Field As String
        
        ''' <summary>
        ''' Three states: Nothing, True and False. Only a change between two of them raises 試験.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験Field As System.Nullable(Of Boolean)
        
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
        Public Property OfficeVersion() As System.Nullable(Of Integer)
            Get
                Return Me.OfficeVersionField
            End Get
            Set
                ' 2 over Nothing raises the event; Nothing over Nothing does not.
                If (Me.OfficeVersionField.Equals(value) <> true) Then
                    Me.OfficeVersionField = value
                    Me.RaisePropertyChanged("OfficeVersion")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' Comparing by identity means that two separate String objects with the same id
                ' text still count as different, so the event fires.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目名() As String
            Get
                Return Me.科目名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.科目名Field, value) <> true) Then
                    Me.科目名Field = value
                    Me.RaisePropertyChanged("科目名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験() As System.Nullable(Of Boolean)
            Get
                Return Me.試験Field
            End Get
            Set
                If (Me.試験Field.Equals(value) <> true) Then
                    Me.試験Field = value
                    Me.RaisePropertyChanged("試験")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised synchronously after the field update in each 科目 setter; handlers run before the
        ''' setter returns.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Groups what the service returns for an administrator login: the administrator, its id, and
    ''' arrays of course-administrator links, courses and subjects. The class never cross-checks
    ''' these against each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="AdministratorLoginInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class AdministratorLoginInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Independent of Administrator: either can be set or Nothing regardless of the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdminIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdministratorField As 管理者
        
        ''' <summary>
        ''' Nothing ties this array to Courses. Their lengths and entries need not match, and the
        ''' class does not check them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CourseAdministratorsField() As コース管理者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CoursesField() As コース
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectsField() As 科目
        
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
        Public Property AdminID() As System.Nullable(Of Integer)
            Get
                Return Me.AdminIDField
            End Get
            Set
                ' Nothing then 3 raises AdminID; 3 then 3 stays silent.
                If (Me.AdminIDField.Equals(value) <> true) Then
                    Me.AdminIDField = value
                    Me.RaisePropertyChanged("AdminID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Administrator() As 管理者
            Get
                Return Me.AdministratorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AdministratorField, value) <> true) Then
                    Me.AdministratorField = value
                    Me.RaisePropertyChanged("Administrator")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CourseAdministrators() As コース管理者()
            Get
                Return Me.CourseAdministratorsField
            End Get
            Set
                ' Only a different array instance raises CourseAdministrators; edits to its
                ' elements are not announced.
                If (Object.ReferenceEquals(Me.CourseAdministratorsField, value) <> true) Then
                    Me.CourseAdministratorsField = value
                    Me.RaisePropertyChanged("CourseAdministrators")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Courses() As コース()
            Get
                Return Me.CoursesField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CoursesField, value) <> true) Then
                    Me.CoursesField = value
                    Me.RaisePropertyChanged("Courses")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Subjects() As 科目()
            Get
                Return Me.SubjectsField
            End Get
            Set
                ' Shares the 科目 type with UserLoginInfo.Subjects, but the two arrays are separate
                ' fields on separate classes.
                If (Object.ReferenceEquals(Me.SubjectsField, value) <> true) Then
                    Me.SubjectsField = value
                    Me.RaisePropertyChanged("Subjects")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Last raise point in this namespace, used in the same way as in the other classes: every
        ''' setter calls it only after the backing field has changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
