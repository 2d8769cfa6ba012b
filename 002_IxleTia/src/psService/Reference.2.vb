Namespace psService

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContract(Name:="マニュアル", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class マニュアル
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds members the service sends that this contract does not declare, so they go back
        ''' unchanged when the object is returned. NonSerialized keeps it out of the binary
        ''' serialization that the Serializable attribute enables.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary deserialization accept a stream that lacks this field; the
        ''' field then keeps its default.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private スクールIDField As String

        ''' <summary>
        ''' The text before the first dot is the prefix for every local file name of this manual, so
        ''' changing it redirects 最新Version and the document paths.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private ファイル名Field As String

        ''' <summary>
        ''' Non-nullable, so a missing value arrives as 0, not Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private マニュアルIDField As Integer

        ''' <summary>
        ''' OptionalField only affects binary deserialization: when the stream lacks this field, the
        ''' string stays Nothing, and nothing here substitutes an empty string.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private マニュアルスクール区分Field As String

        ''' <summary>
        ''' The serializer fills this through the マニュアルタイトル setter, because the DataMember attribute
        ''' sits on the property rather than on this field. That setter therefore runs during
        ''' deserialization, before any handler can have subscribed.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private マニュアルタイトルField As String

        ''' <summary>
        ''' Also the local subfolder name. Setting it raises nothing for the derived path
        ''' properties.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private マニュアル区分Field As String

        ''' <summary>
        ''' Binary serialization reads and writes this field directly under its own name, so
        ''' renaming the field breaks binary streams written earlier. The DataContract wire name
        ''' follows the property instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 備考Field As String

        ''' <summary>
        ''' Setting ExtensionData raises no PropertyChanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' Stepping into this property from a caller does not stop here, because
                ' DebuggerStepThrough on the class makes the debugger step over all its members.
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                ' The serializer stores the leftover members here while reading a reply and reads
                ' them back when this object is sent again. Assigning Nothing or another object
                ' therefore discards those members from the next request.
                Me.extensionDataField = value
            End Set
        End Property

        ''' <summary>
        ''' With no Name given, the wire name is the property name, so renaming the property stops
        ''' it matching the service contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property スクールID() As String
            Get
                ' Returns the stored reference as it is, so callers get Nothing when the service
                ' sent no value or sent nil for this member.
                Return Me.スクールIDField
            End Get
            Set(value As String)
                ' ReferenceEquals compares instances, not text. An equal string from another
                ' instance still counts as a change and raises the event. Assigning the same
                ' instance, or Nothing over Nothing, does not.
                If Not Object.ReferenceEquals(Me.スクールIDField, value) Then
                    ' The field is written before the event is raised, so a handler that reads
                    ' スクールID already sees the new value. If a handler throws, the exception leaves
                    ' the setter with the new value kept.
                    Me.スクールIDField = value
                    ' The name is a plain string literal, so renaming the property without
                    ' updating this text makes handlers receive a name that matches no property.
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property

        ''' <summary>
        ''' DataMember leaves IsRequired at False, so a reply without ファイル名 deserializes without
        ''' error and the property stays Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property ファイル名() As String
            Get
                Return Me.ファイル名Field
            End Get
            Set(value As String)
                ' Example: setting ファイル名 to a string built at run time with the same characters as
                ' the current value passes this check, because the two instances differ, so it
                ' raises the event.
                If Not Object.ReferenceEquals(Me.ファイル名Field, value) Then
                    Me.ファイル名Field = value
                    Me.RaisePropertyChanged("ファイル名")
                End If
            End Set
        End Property

        ''' <summary>
        ''' With EmitDefaultValue left at its default of True, a マニュアルID of 0 is still written to
        ''' the outgoing message rather than omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property マニュアルID() As Integer
            Get
                Return Me.マニュアルIDField
            End Get
            Set(value As Integer)
                ' Integer.Equals compares values, so assigning the same number again raises
                ' nothing.
                If Not Me.マニュアルIDField.Equals(value) Then
                    Me.マニュアルIDField = value
                    Me.RaisePropertyChanged("マニュアルID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property マニュアルスクール区分() As String
            Get
                Return Me.マニュアルスクール区分Field
            End Get
            Set(value As String)
                ' The same reference test as in the other string setters: replacing a string with
                ' Nothing raises the event, and so does replacing Nothing with a string.
                If Not Object.ReferenceEquals(Me.マニュアルスクール区分Field, value) Then
                    Me.マニュアルスクール区分Field = value
                    Me.RaisePropertyChanged("マニュアルスクール区分")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property マニュアルタイトル() As String
            Get
                Return Me.マニュアルタイトルField
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.マニュアルタイトルField, value) Then
                    Me.マニュアルタイトルField = value
                    Me.RaisePropertyChanged("マニュアルタイトル")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property マニュアル区分() As String
            Get
                Return Me.マニュアル区分Field
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.マニュアル区分Field, value) Then
                    Me.マニュアル区分Field = value
                    Me.RaisePropertyChanged("マニュアル区分")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 備考() As String
            Get
                Return Me.備考Field
            End Get
            Set(value As String)
                ' 備考 follows the same rule. Clearing it to Nothing when it already holds Nothing
                ' raises nothing, while setting an empty string over Nothing raises the event,
                ' because an empty string and Nothing are different references.
                If Not Object.ReferenceEquals(Me.備考Field, value) Then
                    Me.備考Field = value
                    Me.RaisePropertyChanged("備考")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Each instance keeps its own handler list. RaiseEvent does nothing when no handler is
        ''' attached, so setters cost only the comparison on objects nobody observes, including
        ''' during deserialization.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Handlers run synchronously before the setter returns. The name passed must match the
        ''' property name exactly, or bound views do not refresh.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Me is passed as the sender, so one handler attached to several objects can tell
            ' which object changed from the sender argument.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContract(Name:="利用者管理者登録ログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 利用者管理者登録ログ
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Same role as in マニュアル: undeclared service members are kept for the return trip and left
        ''' out of binary serialization.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Holds the same kind of value as スクールIDField in マニュアル, but the two classes share no
        ''' field. Each object has its own.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private スクールIDField As String

        ''' <summary>
        ''' Nullable fields come back as Nothing when the service omits them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 利用月数Field As Integer?

        ''' <summary>
        ''' Unlike 利用者管理者登録ログIDField, this ID is nullable, so Nothing and 0 stay distinct. A reply
        ''' without it gives Nothing, not 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 利用者管理者IDField As Integer?

        <System.Runtime.Serialization.OptionalField()>
        Private 利用者管理者ログインIDField As String

        <System.Runtime.Serialization.OptionalField()>
        Private 利用者管理者区分Field As String

        <System.Runtime.Serialization.OptionalField()>
        Private 利用者管理者名Field As String

        ''' <summary>
        ''' Non-nullable, so an absent log ID deserializes as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 利用者管理者登録ログIDField As Integer

        ''' <summary>
        ''' A Date? records a missing date as Nothing instead of Date.MinValue, so code that tests
        ''' for a missing 登録日 must check HasValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 登録日Field As Date?

        <System.Runtime.Serialization.OptionalField()>
        Private 管理者区分Field As String

        ''' <summary>
        ''' 継続 has three states, and nothing in this class ties it to the before and after fields
        ''' below.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 継続Field As Boolean?

        ''' <summary>
        ''' The before values 継続前利用月数 and 継続前登録日, and the after values below, are separate optional
        ''' fields. Nothing here requires them to be set together or to agree with 継続.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 継続前利用月数Field As Integer?

        <System.Runtime.Serialization.OptionalField()>
        Private 継続前登録日Field As Date?

        <System.Runtime.Serialization.OptionalField()>
        Private 継続後利用月数Field As Integer?

        <System.Runtime.Serialization.OptionalField()>
        Private 継続後登録日Field As Date?

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.スクールIDField, value) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 利用月数() As Integer?
            Get
                Return Me.利用月数Field
            End Get
            Set(value As Integer?)
                ' Nullable Equals treats Nothing as equal to Nothing and unequal to any value, so
                ' changing Nothing to 0 raises the event.
                If Not Me.利用月数Field.Equals(value) Then
                    Me.利用月数Field = value
                    Me.RaisePropertyChanged("利用月数")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 利用者管理者ID() As Integer?
            Get
                Return Me.利用者管理者IDField
            End Get
            Set(value As Integer?)
                ' Example: setting 利用者管理者ID from Nothing to 12 raises the event. Setting 12 again,
                ' or Nothing over Nothing, raises nothing.
                If Not Me.利用者管理者IDField.Equals(value) Then
                    Me.利用者管理者IDField = value
                    Me.RaisePropertyChanged("利用者管理者ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 利用者管理者ログインID() As String
            Get
                Return Me.利用者管理者ログインIDField
            End Get
            Set(value As String)
                ' An identical login string taken from a different instance, such as one read back
                ' from a text box, still passes this reference check and raises the event.
                If Not Object.ReferenceEquals(Me.利用者管理者ログインIDField, value) Then
                    Me.利用者管理者ログインIDField = value
                    Me.RaisePropertyChanged("利用者管理者ログインID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 利用者管理者区分() As String
            Get
                Return Me.利用者管理者区分Field
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.利用者管理者区分Field, value) Then
                    Me.利用者管理者区分Field = value
                    Me.RaisePropertyChanged("利用者管理者区分")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 利用者管理者名() As String
            Get
                Return Me.利用者管理者名Field
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.利用者管理者名Field, value) Then
                    Me.利用者管理者名Field = value
                    Me.RaisePropertyChanged("利用者管理者名")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 利用者管理者登録ログID() As Integer
            Get
                Return Me.利用者管理者登録ログIDField
            End Get
            Set(value As Integer)
                ' The non-nullable log ID compares by value, so assigning 0 while the field still
                ' holds its default 0 raises nothing.
                If Not Me.利用者管理者登録ログIDField.Equals(value) Then
                    Me.利用者管理者登録ログIDField = value
                    Me.RaisePropertyChanged("利用者管理者登録ログID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 登録日() As Date?
            Get
                Return Me.登録日Field
            End Get
            Set(value As Date?)
                ' Date? follows the same rule: only a change of value, or between Nothing and a
                ' value, raises the event.
                If Not Me.登録日Field.Equals(value) Then
                    Me.登録日Field = value
                    Me.RaisePropertyChanged("登録日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 管理者区分() As String
            Get
                Return Me.管理者区分Field
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.管理者区分Field, value) Then
                    Me.管理者区分Field = value
                    Me.RaisePropertyChanged("管理者区分")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 継続() As Boolean?
            Get
                Return Me.継続Field
            End Get
            Set(value As Boolean?)
                ' Nothing, False and True are three distinct states here. Moving between any two
                ' of them raises the event.
                If Not Me.継続Field.Equals(value) Then
                    Me.継続Field = value
                    Me.RaisePropertyChanged("継続")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 継続前利用月数() As Integer?
            Get
                Return Me.継続前利用月数Field
            End Get
            Set(value As Integer?)
                ' Example: moving 継続前利用月数 from 3 to Nothing raises the event, because under
                ' Nullable Equals a value and Nothing are never equal.
                If Not Me.継続前利用月数Field.Equals(value) Then
                    Me.継続前利用月数Field = value
                    Me.RaisePropertyChanged("継続前利用月数")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 継続前登録日() As Date?
            Get
                Return Me.継続前登録日Field
            End Get
            Set(value As Date?)
                If Not Me.継続前登録日Field.Equals(value) Then
                    Me.継続前登録日Field = value
                    Me.RaisePropertyChanged("継続前登録日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 継続後利用月数() As Integer?
            Get
                Return Me.継続後利用月数Field
            End Get
            Set(value As Integer?)
                ' 継続後利用月数 uses the same value comparison, so writing back the number just read
                ' from this property never raises the event.
                If Not Me.継続後利用月数Field.Equals(value) Then
                    Me.継続後利用月数Field = value
                    Me.RaisePropertyChanged("継続後利用月数")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 継続後登録日() As Date?
            Get
                Return Me.継続後登録日Field
            End Get
            Set(value As Date?)
                If Not Me.継続後登録日Field.Equals(value) Then
                    Me.継続後登録日Field = value
                    Me.RaisePropertyChanged("継続後登録日")
                End If
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, so derived classes can raise the event for names they choose. Code outside
        ''' the class hierarchy can only subscribe.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run one after another on the caller's thread. When a binding target
            ' listens, the setter should be called from the thread that target expects.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0"),
     System.Runtime.Serialization.DataContract(Name:="講座単元", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>
    Partial Public Class 講座単元
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' As in the other two classes, NonSerialized drops the undeclared members from binary
        ''' serialization, so a binary round trip of 講座単元 loses whatever ExtensionData held.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalField()>
        Private スクールIDField As String

        ''' <summary>
        ''' 単元ID and 講座ID make up 講座単元ID and select the rows counted by 申込数 and 出席数. Changing either
        ''' raises only its own name, so views bound to the derived values are not told.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 単元IDField As Integer

        ''' <summary>
        ''' 定員 is nullable: Nothing means no number was sent, which differs from a 定員 of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 定員Field As Integer?

        ''' <summary>
        ''' The flag is stored apart from 定員, so the two can disagree, for example True with 定員
        ''' Nothing, or False with 定員 30.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 定員を設定するField As Boolean?

        ''' <summary>
        ''' Non-nullable like 単元IDField, so a reply that omits 講座ID yields 0, which cannot be told
        ''' apart from an explicit 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 講座IDField As Integer

        ''' <summary>
        ''' 開催日時 is nullable, so an event date the service leaves out reads as Nothing rather than
        ''' Date.MinValue.
        ''' </summary>
        <System.Runtime.Serialization.OptionalField()>
        Private 開催日時Field As Date?

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(value As System.Runtime.Serialization.ExtensionDataObject)
                ' Assigned with no comparison and no event, unlike every DataMember setter in this
                ' class.
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set(value As String)
                If Not Object.ReferenceEquals(Me.スクールIDField, value) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 単元ID() As Integer
            Get
                Return Me.単元IDField
            End Get
            Set(value As Integer)
                ' Value comparison on a non-nullable Integer: changing 単元ID from 0 to 4 raises the
                ' event once, and any later write of 4 raises nothing.
                If Not Me.単元IDField.Equals(value) Then
                    Me.単元IDField = value
                    Me.RaisePropertyChanged("単元ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 定員() As Integer?
            Get
                Return Me.定員Field
            End Get
            Set(value As Integer?)
                ' Nothing here makes 残り定員数 Nothing even when 定員を設定する is True.
                If Not Me.定員Field.Equals(value) Then
                    Me.定員Field = value
                    Me.RaisePropertyChanged("定員")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 定員を設定する() As Boolean?
            Get
                Return Me.定員を設定するField
            End Get
            Set(value As Boolean?)
                ' Changing this or 定員 raises no notification for 残り定員数, which reads both.
                If Not Me.定員を設定するField.Equals(value) Then
                    Me.定員を設定するField = value
                    Me.RaisePropertyChanged("定員を設定する")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 講座ID() As Integer
            Get
                Return Me.講座IDField
            End Get
            Set(value As Integer)
                ' 講座ID uses the same value test as 単元ID. Both are non-nullable, so neither can be
                ' reset to Nothing, only to 0.
                If Not Me.講座IDField.Equals(value) Then
                    Me.講座IDField = value
                    Me.RaisePropertyChanged("講座ID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMember()>
        Public Property 開催日時() As Date?
            Get
                Return Me.開催日時Field
            End Get
            Set(value As Date?)
                ' Nullable(Of Date).Equals compares the underlying Date values, and Date equality
                ' compares ticks only. Two dates with equal ticks but a different Kind therefore
                ' count as equal and raise nothing.
                If Not Me.開催日時Field.Equals(value) Then
                    Me.開催日時Field = value
                    Me.RaisePropertyChanged("開催日時")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The event holds strong references to its subscribers, so a long-lived 講座単元 keeps its
        ''' handlers' targets alive until they detach.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected, as in the other classes, so only this class and derived classes can raise the
        ''' event, whatever name they pass.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' No check is made on propertyName. Passing Nothing or an empty string is accepted and
            ' sent on to handlers unchanged.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
