' Defines data-contract classes that DataContractSerializer reads and writes through their
' DataMember properties, each backed by one private field. Every DataMember setter follows the
' same rule: it compares the new value with the stored one, writes the field, then raises
' PropertyChanged with the property's name, and does neither when the values count as equal.
' Value-type members are compared by value, while strings, arrays and object references are
' compared by reference. Data elements that match no member are kept in ExtensionData so they are
' written back out unchanged. Several classes hold both an ID number and an object reference for
' the same related record, and nothing here keeps the two in step.
Namespace psService

    ''' <summary>
    ''' Serializable also allows field-based serialization. DataContract exposes the type to
    ''' DataContractSerializer under the name and namespace given here, and both ends must use the
    ''' same strings for incoming elements to bind to this class. DebuggerStepThrough makes the
    ''' debugger step over these accessors.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ポイントサマリーチェック", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class ポイントサマリーチェック
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' NonSerialized keeps the extension bag out of field-based serialization.
        ''' DataContractSerializer fills and reads it only through the ExtensionData property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets field-based deserialization accept a stream that lacks this field,
        ''' leaving it at its default (Nothing for this nullable Integer) instead of failing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリアField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Unlike A, B, クリア and ボーナスポイント, this count is a plain Integer, so a missing value and a
        ''' real zero both read back as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private クリア数Field As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール名Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ボーナスポイントField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Also a plain Integer: an instance made with New reports 利用者ID 0 until it is set, and the
        ''' class can't tell that from a real ID of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者名Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String

        ''' <summary>
        ''' Holds incoming members that match no DataMember here, and the serializer writes them
        ''' back out, so values this class doesn't know survive a receive-edit-send cycle. Its
        ''' setter raises no PropertyChanged, and Browsable(false) hides it from property grids.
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
        Public Property A() As System.Nullable(Of Integer)
            Get
                Return Me.AField
            End Get
            Set
                ' Nullable(Of Integer).Equals treats two empty values as equal and an empty value
                ' as unequal to any number. Setting A from Nothing to Nothing raises nothing, from
                ' Nothing to 0 raises PropertyChanged("A"), and from 5 to 5 raises nothing.
                If (Me.AField.Equals(value) <> true) Then
                    Me.AField = value
                    ' The string must match the property name exactly, because bindings look the
                    ' property up by this text. Renaming the property without changing the string
                    ' silently stops its notifications.
                    Me.RaisePropertyChanged("A")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property B() As System.Nullable(Of Integer)
            Get
                Return Me.BField
            End Get
            Set
                If (Me.BField.Equals(value) <> true) Then
                    Me.BField = value
                    Me.RaisePropertyChanged("B")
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
        Public Property クリア数() As Integer
            Get
                Return Me.クリア数Field
            End Get
            Set
                ' Integer.Equals compares by value, so assigning 3 over 3 is ignored, while 3 to 4
                ' stores the value and notifies.
                If (Me.クリア数Field.Equals(value) <> true) Then
                    Me.クリア数Field = value
                    Me.RaisePropertyChanged("クリア数")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set
                ' Strings are compared by reference, not by text. A newly built string with the
                ' same characters counts as a change and raises PropertyChanged, while the same
                ' instance, or Nothing over Nothing, does not.
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        Public Property 利用者名() As String
            Get
                Return Me.利用者名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.利用者名Field, value) <> true) Then
                    Me.利用者名Field = value
                    Me.RaisePropertyChanged("利用者名")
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
        ''' Raised only after the backing field is updated, so a handler that reads the property
        ''' inside the event already sees the new value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters can call this during
        ''' deserialization or before any binding exists. Protected lets a derived class raise the
        ''' same event for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Owns an array of 学習計画タスクテンプレート and a コース object next to plain values, so its setters use
    ''' both the value and the reference comparison styles.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="学習計画テンプレート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class 学習計画テンプレート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Object for the related course, separate from コースIDField. Setting one never updates the
        ''' other, so a caller changing the course must set both to keep them consistent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースField As コース

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As System.Nullable(Of Integer)

        ''' <summary>
        ''' Nullable dates keep "not set" apart from every real date, where a plain Date would
        ''' default to Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 作成日Field As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 公開日Field As System.Nullable(Of Date)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 公開済Field As System.Nullable(Of Boolean)

        ''' <summary>
        ''' The setter stores the array it is given without copying it, so the caller and this
        ''' object share it. Editing an element in place changes the template without raising
        ''' PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画タスクテンプレートField() As 学習計画タスクテンプレート

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画テンプレートIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画テンプレート名Field As String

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
        Public Property コース() As コース
            Get
                Return Me.コースField
            End Get
            Set
                ' Reference comparison: a different コース instance raises PropertyChanged even if it
                ' describes the same course, and assigning the instance already held does nothing.
                If (Object.ReferenceEquals(Me.コースField, value) <> true) Then
                    Me.コースField = value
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
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 作成日() As System.Nullable(Of Date)
            Get
                Return Me.作成日Field
            End Get
            Set
                ' Nullable(Of Date).Equals compares the underlying Date values, so two dates with
                ' the same ticks are equal whichever instance produced them. Moving from Nothing
                ' to a date, or back to Nothing, always notifies.
                If (Me.作成日Field.Equals(value) <> true) Then
                    Me.作成日Field = value
                    Me.RaisePropertyChanged("作成日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 公開日() As System.Nullable(Of Date)
            Get
                Return Me.公開日Field
            End Get
            Set
                If (Me.公開日Field.Equals(value) <> true) Then
                    Me.公開日Field = value
                    Me.RaisePropertyChanged("公開日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 公開済() As System.Nullable(Of Boolean)
            Get
                Return Me.公開済Field
            End Get
            Set
                ' 公開済 has three states: Nothing, True and False. Going from Nothing to False
                ' counts as a change and notifies, because an empty Nullable is unequal to any
                ' value.
                If (Me.公開済Field.Equals(value) <> true) Then
                    Me.公開済Field = value
                    Me.RaisePropertyChanged("公開済")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習計画タスクテンプレート() As 学習計画タスクテンプレート()
            Get
                Return Me.学習計画タスクテンプレートField
            End Get
            Set
                ' The array is compared by reference. A new array with identical elements
                ' notifies, while reassigning elements inside the current array goes unnoticed.
                If (Object.ReferenceEquals(Me.学習計画タスクテンプレートField, value) <> true) Then
                    Me.学習計画タスクテンプレートField = value
                    Me.RaisePropertyChanged("学習計画タスクテンプレート")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習計画テンプレートID() As Integer
            Get
                Return Me.学習計画テンプレートIDField
            End Get
            Set
                ' Plain Integer, so a template built locally reports ID 0 until the caller or the
                ' serializer sets it.
                If (Me.学習計画テンプレートIDField.Equals(value) <> true) Then
                    Me.学習計画テンプレートIDField = value
                    Me.RaisePropertyChanged("学習計画テンプレートID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習計画テンプレート名() As String
            Get
                Return Me.学習計画テンプレート名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.学習計画テンプレート名Field, value) <> true) Then
                    Me.学習計画テンプレート名Field = value
                    Me.RaisePropertyChanged("学習計画テンプレート名")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each class has its own event, so a handler on a template hears nothing about changes
        ''' inside its task templates or its コース.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Task template that points back to its owning 学習計画テンプレート both by object and by nullable ID.
    ''' IsReference is not set on DataContract, so the serializer writes objects as trees. A task
    ''' whose owner lists that same task in its array forms a cycle that can't be written, so one
    ''' direction must be Nothing when the graph is sent.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="学習計画タスクテンプレート", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class 学習計画タスクテンプレート
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画タスクテンプレートIDField As Integer

        ''' <summary>
        ''' Back-reference to the owner. Nothing here adds this task to the owner's array or checks
        ''' that 学習計画テンプレートIDField matches the owner's ID.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画テンプレートField As 学習計画テンプレート

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画テンプレートIDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 期日Field As System.Nullable(Of Date)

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
        Public Property 学習計画タスクテンプレートID() As Integer
            Get
                Return Me.学習計画タスクテンプレートIDField
            End Get
            Set
                If (Me.学習計画タスクテンプレートIDField.Equals(value) <> true) Then
                    Me.学習計画タスクテンプレートIDField = value
                    Me.RaisePropertyChanged("学習計画タスクテンプレートID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習計画テンプレート() As 学習計画テンプレート
            Get
                Return Me.学習計画テンプレートField
            End Get
            Set
                ' A different owner instance notifies even when both carry the same 学習計画テンプレートID.
                If (Object.ReferenceEquals(Me.学習計画テンプレートField, value) <> true) Then
                    Me.学習計画テンプレートField = value
                    Me.RaisePropertyChanged("学習計画テンプレート")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習計画テンプレートID() As System.Nullable(Of Integer)
            Get
                Return Me.学習計画テンプレートIDField
            End Get
            Set
                ' Nothing means no owner ID. Changing 7 to Nothing notifies, and setting Nothing
                ' again does not.
                If (Me.学習計画テンプレートIDField.Equals(value) <> true) Then
                    Me.学習計画テンプレートIDField = value
                    Me.RaisePropertyChanged("学習計画テンプレートID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 期日() As System.Nullable(Of Date)
            Get
                Return Me.期日Field
            End Get
            Set
                ' An unset due date is never equal to a real one, so clearing it with Nothing
                ' raises PropertyChanged("期日").
                If (Me.期日Field.Equals(value) <> true) Then
                    Me.期日Field = value
                    Me.RaisePropertyChanged("期日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' 科目ID is a String here, as in ポイントサマリーチェック, so it follows the reference rule:
                ' equal text in a new instance still notifies.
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
    ''' Mail message tied to a course by both a コース object and a nullable コースID. It carries Subject
    ''' and Body text, an Integer key and a separate String メールメッセージID.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="コースメールメッセージ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class コースメールメッセージ
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' No length or content checks apply. When the element is absent, the serializer never
        ''' calls the setter, so the field stays Nothing rather than an empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SubjectField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースField As コース

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースメールメッセージIDField As Integer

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
                ' A replacement Body with identical text but a new instance still raises
                ' PropertyChanged("Body").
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
                If (Object.ReferenceEquals(Me.SubjectField, value) <> true) Then
                    Me.SubjectField = value
                    Me.RaisePropertyChanged("Subject")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース() As コース
            Get
                Return Me.コースField
            End Get
            Set
                If (Object.ReferenceEquals(Me.コースField, value) <> true) Then
                    Me.コースField = value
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
                ' The field is nullable here, so "no course" (Nothing) and course 0 are distinct.
                ' In コース管理者 the same-named field is a plain Integer and can't express "no course".
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースメールメッセージID() As Integer
            Get
                Return Me.コースメールメッセージIDField
            End Get
            Set
                ' Plain Integer key: an unsent message built with New reports 0 until it is
                ' assigned.
                If (Me.コースメールメッセージIDField.Equals(value) <> true) Then
                    Me.コースメールメッセージIDField = value
                    Me.RaisePropertyChanged("コースメールメッセージID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メールメッセージID() As String
            Get
                Return Me.メールメッセージIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.メールメッセージIDField, value) <> true) Then
                    Me.メールメッセージIDField = value
                    Me.RaisePropertyChanged("メールメッセージID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same helper as in the other classes. A handler attached here is not told about edits
        ''' made inside the referenced コース object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Link record pairing one コース with one 管理者. It carries its own key plus an ID and an object
    ''' for each side. All three IDs are plain Integers, so an unfilled link reads 0 for each rather
    ''' than Nothing.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="コース管理者", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class コース管理者
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースField As コース

        ''' <summary>
        ''' Unlike the nullable コースID fields in the other classes, this one can't be empty. A link
        ''' deserialized without it reports course 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As Integer

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コース管理者IDField As Integer

        ''' <summary>
        ''' Independent of 管理者IDField: the object may be Nothing while the ID holds a number, and
        ''' changing either one leaves the other untouched.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者Field As 管理者

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者IDField As Integer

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
        Public Property コース() As コース
            Get
                Return Me.コースField
            End Get
            Set
                ' A different コース instance notifies even if its ID equals the current one. コースID
                ' is not changed by this setter.
                If (Object.ReferenceEquals(Me.コースField, value) <> true) Then
                    Me.コースField = value
                    Me.RaisePropertyChanged("コース")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースID() As Integer
            Get
                Return Me.コースIDField
            End Get
            Set
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース管理者ID() As Integer
            Get
                Return Me.コース管理者IDField
            End Get
            Set
                If (Me.コース管理者IDField.Equals(value) <> true) Then
                    Me.コース管理者IDField = value
                    Me.RaisePropertyChanged("コース管理者ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者() As 管理者
            Get
                Return Me.管理者Field
            End Get
            Set
                ' Reference comparison as with コース. Replacing the administrator object neither
                ' updates 管理者ID nor checks it against the new object.
                If (Object.ReferenceEquals(Me.管理者Field, value) <> true) Then
                    Me.管理者Field = value
                    Me.RaisePropertyChanged("管理者")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者ID() As Integer
            Get
                Return Me.管理者IDField
            End Get
            Set
                ' Value comparison: assigning the same administrator number again is ignored.
                If (Me.管理者IDField.Equals(value) <> true) Then
                    Me.管理者IDField = value
                    Me.RaisePropertyChanged("管理者ID")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Bindings on a コース管理者 see only its own five DataMembers change. Edits inside the held コース
        ''' or 管理者 objects raise nothing here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
