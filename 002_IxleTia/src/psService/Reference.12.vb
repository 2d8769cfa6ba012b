' Defines data contract classes for objects exchanged with a WCF service. OperatorToolData is an
' aggregate that holds arrays of records. 学部, 年度, 科目テンプレート and メールメッセージ each describe a single
' record. Every class keeps its state in private backing fields and exposes it through DataMember
' properties. Each setter compares the old and new values and calls RaisePropertyChanged only when
' they differ. Incoming members the class does not declare are kept in ExtensionData, so they
' survive a receive-edit-send round trip. The DataMember attributes give no Name, so each property
' name is also its wire member name.
Option Strict On
Option Explicit On


Namespace psService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="OperatorToolData", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class OperatorToolData
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds members in the incoming payload that this contract does not declare, so
        ''' DataContractSerializer can write them back unchanged. NonSerialized leaves it out of
        ''' formatter-based serialization, which the Serializable attribute on the class enables.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept payloads that lack this array.
        ''' When it is absent, the field stays Nothing rather than becoming an empty array, so
        ''' readers must test for Nothing before looping.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AdministratorsField() As 管理者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CourseAdministratorsField() As コース管理者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CoursesField() As コース
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DepartmentsField() As 学部
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectsField() As 科目
        
        ''' <summary>
        ''' Unlike the other collections, these entries are plain strings rather than 学部 records, so
        ''' they carry no 学部ID or スクールID.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UserDepartmentsField() As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private YearsField() As 年度
        
        ''' <summary>
        ''' Browsable(false) hides this property from designer property grids. Its setter stores the
        ''' value without raising PropertyChanged, unlike the data member setters below.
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
        ''' With no explicit Name, the wire member is called "Administrators", so renaming this
        ''' property changes what the service must send and receive.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Administrators() As 管理者()
            Get
                Return Me.AdministratorsField
            End Get
            Set
                ' The test is reference identity. Editing an element of the current array and
                ' assigning that same array back raises no event. Bound views refresh only when a
                ' different array instance is assigned.
                If (Object.ReferenceEquals(Me.AdministratorsField, value) <> true) Then
                    Me.AdministratorsField = value
                    ' This string must match the property name exactly, because binding targets
                    ' look up the changed property by this text.
                    Me.RaisePropertyChanged("Administrators")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CourseAdministrators() As コース管理者()
            Get
                Return Me.CourseAdministratorsField
            End Get
            Set
                ' Same reference-identity rule as Administrators: assigning Nothing when the field
                ' is already Nothing raises nothing.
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
                ' Replacing Courses with a new array that holds identical elements still raises
                ' PropertyChanged, because only instances are compared.
                If (Object.ReferenceEquals(Me.CoursesField, value) <> true) Then
                    Me.CoursesField = value
                    Me.RaisePropertyChanged("Courses")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Departments() As 学部()
            Get
                Return Me.DepartmentsField
            End Get
            Set
                ' A listener on Departments sees the whole array replaced. It is not told which 学部
                ' entries changed.
                If (Object.ReferenceEquals(Me.DepartmentsField, value) <> true) Then
                    Me.DepartmentsField = value
                    Me.RaisePropertyChanged("Departments")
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
        Public Property UserDepartments() As String()
            Get
                Return Me.UserDepartmentsField
            End Get
            Set
                ' For this string array, as for the others, mutating elements in place is
                ' invisible to listeners.
                If (Object.ReferenceEquals(Me.UserDepartmentsField, value) <> true) Then
                    Me.UserDepartmentsField = value
                    Me.RaisePropertyChanged("UserDepartments")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Years() As 年度()
            Get
                Return Me.YearsField
            End Get
            Set
                If (Object.ReferenceEquals(Me.YearsField, value) <> true) Then
                    Me.YearsField = value
                    Me.RaisePropertyChanged("Years")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' VB backs this event with the hidden field PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called only after a setter has stored a different value, so each notification reflects
        ''' an actual assignment change. Protected lets derived classes raise it too.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local before testing it means a handler detached on
            ' another thread between the test and the call cannot cause a NullReferenceException.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing, and the notification is skipped silently.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="学部", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class 学部
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same round-trip store as in OperatorToolData, excluded from formatter-based
        ''' serialization.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        ''' <summary>
        ''' As a plain Integer, a missing 学部ID deserializes as 0, which cannot be told apart from a
        ''' record whose ID really is 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学部IDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学部名Field As String
        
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
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                ' ReferenceEquals on strings compares instances, not text. Setting a new String
                ' with the same characters still raises PropertyChanged, while setting Nothing
                ' over Nothing raises none.
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学部ID() As Integer
            Get
                Return Me.学部IDField
            End Get
            Set
                ' Integer.Equals compares values, so assigning 7 when the field already holds 7
                ' raises no event.
                If (Me.学部IDField.Equals(value) <> true) Then
                    Me.学部IDField = value
                    Me.RaisePropertyChanged("学部ID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学部名() As String
            Get
                Return Me.学部名Field
            End Get
            Set
                ' Same reference-based string comparison as スクールID. A listener may therefore be
                ' told of a change even when the text is identical.
                If (Object.ReferenceEquals(Me.学部名Field, value) <> true) Then
                    Me.学部名Field = value
                    Me.RaisePropertyChanged("学部名")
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="年度", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class 年度
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unknown members of a 年度 payload are kept here for the return trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        ''' <summary>
        ''' Nullable lets an absent count stay Nothing instead of collapsing to 0. This
        ''' distinguishes "not reported" from "zero registered", which 年度ID below cannot do.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者登録数Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nothing and 0 are different values here, so code that compares 利用者登録数 against this field
        ''' must handle Nothing on either side.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者登録最大数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 年Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' This Integer defaults to 0 when the payload omits it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 年度IDField As Integer
        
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
        Public Property 利用者登録数() As System.Nullable(Of Integer)
            Get
                Return Me.利用者登録数Field
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal, and Nothing versus a number
                ' as different. Going from Nothing to 0 raises PropertyChanged, while 0 to 0 or
                ' Nothing to Nothing does not.
                If (Me.利用者登録数Field.Equals(value) <> true) Then
                    Me.利用者登録数Field = value
                    Me.RaisePropertyChanged("利用者登録数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者登録最大数() As System.Nullable(Of Integer)
            Get
                Return Me.利用者登録最大数Field
            End Get
            Set
                ' Same Nullable comparison rule as 利用者登録数. For example, 30 to 30 is silent, but 30
                ' to Nothing notifies.
                If (Me.利用者登録最大数Field.Equals(value) <> true) Then
                    Me.利用者登録最大数Field = value
                    Me.RaisePropertyChanged("利用者登録最大数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 年() As System.Nullable(Of Integer)
            Get
                Return Me.年Field
            End Get
            Set
                ' Same Nullable comparison as the counts above: assigning Nothing clears 年 and
                ' notifies only if it held a number.
                If (Me.年Field.Equals(value) <> true) Then
                    Me.年Field = value
                    Me.RaisePropertyChanged("年")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 年度ID() As Integer
            Get
                Return Me.年度IDField
            End Get
            Set
                ' Value comparison, so reassigning the current ID is silent.
                If (Me.年度IDField.Equals(value) <> true) Then
                    Me.年度IDField = value
                    Me.RaisePropertyChanged("年度ID")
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="科目テンプレート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class 科目テンプレート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Round-trip store for members of a 科目テンプレート payload that this class does not declare.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Missing from the payload means 0, as with the other Integer IDs in this namespace.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目テンプレートIDField As Integer
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目テンプレート名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目テンプレート文字列Field As String
        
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
        Public Property 科目テンプレートID() As Integer
            Get
                Return Me.科目テンプレートIDField
            End Get
            Set
                ' Integer.Equals compares by value: no event fires unless the number actually
                ' differs.
                If (Me.科目テンプレートIDField.Equals(value) <> true) Then
                    Me.科目テンプレートIDField = value
                    Me.RaisePropertyChanged("科目テンプレートID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目テンプレート名() As String
            Get
                Return Me.科目テンプレート名Field
            End Get
            Set
                ' Reference comparison means a name rebuilt by concatenation can raise
                ' PropertyChanged even when the text is equal.
                If (Object.ReferenceEquals(Me.科目テンプレート名Field, value) <> true) Then
                    Me.科目テンプレート名Field = value
                    Me.RaisePropertyChanged("科目テンプレート名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目テンプレート文字列() As String
            Get
                Return Me.科目テンプレート文字列Field
            End Get
            Set
                ' This string is compared by instance, like every String member here, so its
                ' content is never inspected by the setter.
                If (Object.ReferenceEquals(Me.科目テンプレート文字列Field, value) <> true) Then
                    Me.科目テンプレート文字列Field = value
                    Me.RaisePropertyChanged("科目テンプレート文字列")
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="メールメッセージ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class メールメッセージ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Keeps undeclared members of a メールメッセージ payload so they are sent back unchanged.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField: an absent Body stays Nothing rather than an empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String
        
        ''' <summary>
        ''' Unlike the Integer IDs of the other records, this ID is a String. It can therefore be
        ''' Nothing, and it is compared by reference in its setter.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メールメッセージIDField As String
        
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
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                ' Assigning the same String instance twice raises one notification at most. A new
                ' instance with equal text raises another.
                If (Object.ReferenceEquals(Me.BodyField, value) <> true) Then
                    Me.BodyField = value
                    Me.RaisePropertyChanged("Body")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Subject() As String
            Get
                Return Me.SubjectField
            End Get
            Set
                ' Subject follows the same reference-identity rule as Body.
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メールメッセージID() As String
            Get
                Return Me.メールメッセージIDField
            End Get
            Set
                ' Because the ID is a String, clearing it to Nothing is a change that notifies,
                ' unlike the Integer IDs, which can only move between numbers.
                If (Object.ReferenceEquals(Me.メールメッセージIDField, value) <> true) Then
                    Me.メールメッセージIDField = value
                    Me.RaisePropertyChanged("メールメッセージID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Subscribers receive one event per setter call that passed its change test.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class in this namespace carries its own copy of this helper, so each class's event
        ''' fields stay separate.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the thread that called the setter. A slow handler
                ' therefore delays the assignment's return.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
