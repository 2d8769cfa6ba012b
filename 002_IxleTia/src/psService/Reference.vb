' Holds one school's settings as a serializable record that is exchanged with a service through
' DataContractSerializer. Each setting lives in a private backing field and is exposed through a
' public property marked as a data member. Every data-member setter compares the incoming value
' with its field, assigns only when they differ, and then calls RaisePropertyChanged with the
' property's name, so listeners hear about each real change once. Value-type settings are
' Nullable, so an element missing from a message stays Nothing instead of becoming False, zero or
' the minimum date. Elements this contract does not know are kept in ExtensionData and written
' back on the next send. The one computed property reads the contract end date to decide whether
' the contract is still current.
Imports System.ComponentModel
Imports System.Runtime.Serialization

Namespace psService
    
    ''' <summary>
    ''' DataContractSerializer matches the XML element to this class by the Name and Namespace given
    ''' here, so both must stay identical to what the service emits, or the serializer will not
    ''' recognise the element as this type. SerializableAttribute also enables the formatter-based
    ''' serializers, which walk the private fields rather than the properties. DebuggerStepThrough
    ''' makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="スクール", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1")>  _
    Public Class スクール
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Collects incoming elements that have no matching data member in this class.
        ''' DataContractSerializer fills and reads it through the ExtensionData property, so sending
        ''' an instance back keeps those elements intact. NonSerialized keeps it out of the
        ''' field-based formatter path, so that path carries only the settings below.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets a formatter-based stream that lacks this field still deserialize,
        ''' leaving the field Nothing. The same attribute sits on every backing field below, and
        ''' every value-type field is Nullable, so Nothing can mark a setting the message did not
        ''' carry.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PCログイン名をログインIDにするField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケート区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケート学部選択有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private アンケート有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Array of コース items. Nothing and an empty array are different states here, and code
        ''' reading the property must handle both.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースField() As コース
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private サマリーツール権限制限有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール科目Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ドメイン名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private パスワード設定コメントField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private パスワード設定コメント有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private フィードバック利用者有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private フィードバック有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メイン運用者パスワードField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メイン運用者メールアドレス1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メイン運用者メールアドレス2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メイン運用者名Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メールアドレスを登録しないField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ログインIDをメールアドレス1の既定値にするField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 個人情報を暗号化するField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 個人情報を登録しないField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 個人情報同意内容Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 個人情報同意内容を指定するField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 個人情報同意有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 備考Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 共用型Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 出席管理有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用期限有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用期限継続有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用禁止Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者がコースに属さないことを許可Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者によるアカウント作成有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者によるカウント作成を許可Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者による認証取消不可Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者本人がパスワードを設定するField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Nullable(Of Integer) with no range check in this class. Any Integer, negative values
        ''' included, or Nothing is stored and passed on unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者登録区分Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者管理者登録履歴有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Stored as given. Zero, negative values and Nothing are all accepted, and nothing here
        ''' links this count to 同時アクセス有効.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 同時アクセス数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 同時アクセス有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' 契約期間有効 reads this through .Value, so that property needs a value here to work.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 契約終了日Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 契約開始日Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 年度開始日Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 登録日Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Array of 管理者 items, handled like the コース array: the class keeps the reference it is
        ''' given and does not copy it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者Field() As 管理者
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者本人がパスワードを設定するField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 購入チェックField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 購入チェック管理機能無効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 購入チェック製品Field As String
        
        ''' <summary>
        ''' Nullable(Of Integer) with no range check. Unknown numbers are stored without complaint.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 運用区分Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Raised synchronously by RaisePropertyChanged on whatever thread ran the setter. Handlers
        ''' that touch UI must marshal to the UI thread themselves. DataMember sits on the
        ''' properties, so DataContractSerializer fills an instance through these setters. A freshly
        ''' created instance has no subscribers yet, so no handler sees those assignments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Reports whether the contract end date is now or later; an equal instant counts as
        ''' current. It reads 契約終了日.Value without a HasValue check, so it throws
        ''' InvalidOperationException when the end date is Nothing. It carries no DataMember
        ''' attribute, so it is never written to or read from a message, and it is recomputed on
        ''' every read.
        ''' </summary>
        Public ReadOnly Property 契約期間有効() As Boolean
            Get
                ' CStr formats the date as text under the current culture, and Date.Parse reads it
                ' back under that same culture, so Kind is lost. The parsed value has Kind
                ' Unspecified, which ToLocalTime treats as UTC and shifts by the local offset.
                ' Example: at UTC+9, an end date at midnight becomes 09:00 that day, so the
                ' property stays True until 09:00 local time. Now already has Kind Local, so its
                ' ToLocalTime call leaves it unchanged.
                Return Date.Parse(CStr(契約終了日.Value)).ToLocalTime() >= Now.ToLocalTime()
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(False) hides this from property grids and designers. Unlike the data members,
        ''' its setter assigns without comparing and never raises PropertyChanged, so replacing it
        ''' is invisible to listeners.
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
        ''' Nullable(Of Boolean) setting. Nullable.Equals compares by value, so Nothing to Nothing
        ''' or True to True is treated as no change, while Nothing to False counts as a change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PCログイン名をログインIDにする() As System.Nullable(Of Boolean)
            Get
                Return Me.PCログイン名をログインIDにするField
            End Get
            Set
                ' Example: the field is Nothing and the value is False. Nothing.Equals(False) is
                ' False, so the field becomes False and listeners are told. Assigning False again
                ' then stops at this test and raises nothing.
                If (Me.PCログイン名をログインIDにするField.Equals(value) <> true) Then
                    Me.PCログイン名をログインIDにするField = value
                    ' This string must match the property name exactly. Binding clients look up
                    ' the changed property by it, so renaming the property without updating this
                    ' string would leave views showing the old value.
                    Me.RaisePropertyChanged("PCログイン名をログインIDにする")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String members compare by reference, not by content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アンケート区分() As String
            Get
                Return Me.アンケート区分Field
            End Get
            Set
                ' Example: the field holds one instance of some text, and an equal string built
                ' separately is assigned. ReferenceEquals is False, so the event fires even though
                ' the text is the same. Assigning the very same instance, or Nothing over Nothing,
                ' raises nothing.
                If (Object.ReferenceEquals(Me.アンケート区分Field, value) <> true) Then
                    Me.アンケート区分Field = value
                    Me.RaisePropertyChanged("アンケート区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アンケート学部選択有効() As System.Nullable(Of Boolean)
            Get
                Return Me.アンケート学部選択有効Field
            End Get
            Set
                If (Me.アンケート学部選択有効Field.Equals(value) <> true) Then
                    Me.アンケート学部選択有効Field = value
                    Me.RaisePropertyChanged("アンケート学部選択有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property アンケート有効() As System.Nullable(Of Boolean)
            Get
                Return Me.アンケート有効Field
            End Get
            Set
                If (Me.アンケート有効Field.Equals(value) <> true) Then
                    Me.アンケート有効Field = value
                    Me.RaisePropertyChanged("アンケート有効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' The setter compares array references only. Editing elements of the current array, or
        ''' reassigning that same array after editing it, raises no event; listeners learn of a
        ''' change only when a different array is assigned. The getter hands back the stored array
        ''' itself, so callers that modify it change this object's state directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース() As コース()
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
        
        ''' <summary>
        ''' Another Nullable(Of Boolean) flag with value comparison. Readers must decide how to
        ''' treat Nothing: .Value throws on it, while GetValueOrDefault() yields False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property サマリーツール権限制限有効() As System.Nullable(Of Boolean)
            Get
                Return Me.サマリーツール権限制限有効Field
            End Get
            Set
                If (Me.サマリーツール権限制限有効Field.Equals(value) <> true) Then
                    Me.サマリーツール権限制限有効Field = value
                    Me.RaisePropertyChanged("サマリーツール権限制限有効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No validation happens in this class. Nothing, an empty string and whitespace are all
        ''' stored as given.
        ''' </summary>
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
        
        ''' <summary>
        ''' No DataMember here sets an Order, so the serializer writes members in ordinal order of
        ''' their names rather than in declaration order. Giving one member an Order would move it
        ''' after all members that have none and change the element sequence on the wire.
        ''' </summary>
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
        
        ''' <summary>
        ''' IsRequired defaults to false, so a message lacking this element deserializes without
        ''' error and leaves the field Nothing. EmitDefaultValue defaults to true, so on output a
        ''' Nothing value is still written, as a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクール科目() As String
            Get
                Return Me.スクール科目Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.スクール科目Field, value) <> true) Then
                    Me.スクール科目Field = value
                    Me.RaisePropertyChanged("スクール科目")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored without any format check. Any string the caller or the message supplies is kept
        ''' as is.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ドメイン名() As String
            Get
                Return Me.ドメイン名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.ドメイン名Field, value) <> true) Then
                    Me.ドメイン名Field = value
                    Me.RaisePropertyChanged("ドメイン名")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property パスワード設定コメント() As String
            Get
                Return Me.パスワード設定コメントField
            End Get
            Set
                If (Object.ReferenceEquals(Me.パスワード設定コメントField, value) <> true) Then
                    Me.パスワード設定コメントField = value
                    Me.RaisePropertyChanged("パスワード設定コメント")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored independently of パスワード設定コメント. The class enforces no relation between the flag and
        ''' the text, so either may be set while the other is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property パスワード設定コメント有効() As System.Nullable(Of Boolean)
            Get
                Return Me.パスワード設定コメント有効Field
            End Get
            Set
                If (Me.パスワード設定コメント有効Field.Equals(value) <> true) Then
                    Me.パスワード設定コメント有効Field = value
                    Me.RaisePropertyChanged("パスワード設定コメント有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property フィードバック利用者有効() As System.Nullable(Of Boolean)
            Get
                Return Me.フィードバック利用者有効Field
            End Get
            Set
                If (Me.フィードバック利用者有効Field.Equals(value) <> true) Then
                    Me.フィードバック利用者有効Field = value
                    Me.RaisePropertyChanged("フィードバック利用者有効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of フィードバック利用者有効 in this class. Setting one neither changes nor notifies for
        ''' the other, so code that treats them as related must update both itself.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property フィードバック有効() As System.Nullable(Of Boolean)
            Get
                Return Me.フィードバック有効Field
            End Get
            Set
                If (Me.フィードバック有効Field.Equals(value) <> true) Then
                    Me.フィードバック有効Field = value
                    Me.RaisePropertyChanged("フィードバック有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メイン運用者パスワード() As String
            Get
                Return Me.メイン運用者パスワードField
            End Get
            Set
                If (Object.ReferenceEquals(Me.メイン運用者パスワードField, value) <> true) Then
                    Me.メイン運用者パスワードField = value
                    Me.RaisePropertyChanged("メイン運用者パスワード")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Kept independent of メイン運用者メールアドレス2; neither is checked for format or copied into the
        ''' other.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メイン運用者メールアドレス1() As String
            Get
                Return Me.メイン運用者メールアドレス1Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.メイン運用者メールアドレス1Field, value) <> true) Then
                    Me.メイン運用者メールアドレス1Field = value
                    Me.RaisePropertyChanged("メイン運用者メールアドレス1")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メイン運用者メールアドレス2() As String
            Get
                Return Me.メイン運用者メールアドレス2Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.メイン運用者メールアドレス2Field, value) <> true) Then
                    Me.メイン運用者メールアドレス2Field = value
                    Me.RaisePropertyChanged("メイン運用者メールアドレス2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メイン運用者名() As String
            Get
                Return Me.メイン運用者名Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.メイン運用者名Field, value) <> true) Then
                    Me.メイン運用者名Field = value
                    Me.RaisePropertyChanged("メイン運用者名")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing here is distinct from False, and the setter treats a move between them as a
        ''' change. Example: setting False on an unset field raises the event, but setting Nothing
        ''' afterwards raises it again.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メールアドレスを登録しない() As System.Nullable(Of Boolean)
            Get
                Return Me.メールアドレスを登録しないField
            End Get
            Set
                If (Me.メールアドレスを登録しないField.Equals(value) <> true) Then
                    Me.メールアドレスを登録しないField = value
                    Me.RaisePropertyChanged("メールアドレスを登録しない")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ログインIDをメールアドレス1の既定値にする() As System.Nullable(Of Boolean)
            Get
                Return Me.ログインIDをメールアドレス1の既定値にするField
            End Get
            Set
                If (Me.ログインIDをメールアドレス1の既定値にするField.Equals(value) <> true) Then
                    Me.ログインIDをメールアドレス1の既定値にするField = value
                    Me.RaisePropertyChanged("ログインIDをメールアドレス1の既定値にする")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Only the flag is stored here. This class itself applies no encryption or other
        ''' transformation to any member, whatever this flag holds.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 個人情報を暗号化する() As System.Nullable(Of Boolean)
            Get
                Return Me.個人情報を暗号化するField
            End Get
            Set
                If (Me.個人情報を暗号化するField.Equals(value) <> true) Then
                    Me.個人情報を暗号化するField = value
                    Me.RaisePropertyChanged("個人情報を暗号化する")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 個人情報を登録しない() As System.Nullable(Of Boolean)
            Get
                Return Me.個人情報を登録しないField
            End Get
            Set
                If (Me.個人情報を登録しないField.Equals(value) <> true) Then
                    Me.個人情報を登録しないField = value
                    Me.RaisePropertyChanged("個人情報を登録しない")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Arbitrary text of any length is accepted. 個人情報同意内容を指定する is a separate member and does
        ''' not gate whether this text is kept or sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 個人情報同意内容() As String
            Get
                Return Me.個人情報同意内容Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.個人情報同意内容Field, value) <> true) Then
                    Me.個人情報同意内容Field = value
                    Me.RaisePropertyChanged("個人情報同意内容")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 個人情報同意内容を指定する() As System.Nullable(Of Boolean)
            Get
                Return Me.個人情報同意内容を指定するField
            End Get
            Set
                If (Me.個人情報同意内容を指定するField.Equals(value) <> true) Then
                    Me.個人情報同意内容を指定するField = value
                    Me.RaisePropertyChanged("個人情報同意内容を指定する")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 個人情報同意有効() As System.Nullable(Of Boolean)
            Get
                Return Me.個人情報同意有効Field
            End Get
            Set
                If (Me.個人情報同意有効Field.Equals(value) <> true) Then
                    Me.個人情報同意有効Field = value
                    Me.RaisePropertyChanged("個人情報同意有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        ''' <summary>
        ''' Same pattern as the other Nullable(Of Boolean) flags: value comparison, one notification
        ''' per real change, and Nothing kept distinct from False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 共用型() As System.Nullable(Of Boolean)
            Get
                Return Me.共用型Field
            End Get
            Set
                If (Me.共用型Field.Equals(value) <> true) Then
                    Me.共用型Field = value
                    Me.RaisePropertyChanged("共用型")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 出席管理有効() As System.Nullable(Of Boolean)
            Get
                Return Me.出席管理有効Field
            End Get
            Set
                If (Me.出席管理有効Field.Equals(value) <> true) Then
                    Me.出席管理有効Field = value
                    Me.RaisePropertyChanged("出席管理有効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Not tied to 利用期限継続有効 or to the contract dates in this class. Each is stored and notified
        ''' on its own.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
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
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用期限継続有効() As System.Nullable(Of Boolean)
            Get
                Return Me.利用期限継続有効Field
            End Get
            Set
                If (Me.利用期限継続有効Field.Equals(value) <> true) Then
                    Me.利用期限継続有効Field = value
                    Me.RaisePropertyChanged("利用期限継続有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用禁止() As System.Nullable(Of Boolean)
            Get
                Return Me.利用禁止Field
            End Get
            Set
                If (Me.利用禁止Field.Equals(value) <> true) Then
                    Me.利用禁止Field = value
                    Me.RaisePropertyChanged("利用禁止")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者がコースに属さないことを許可() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者がコースに属さないことを許可Field
            End Get
            Set
                If (Me.利用者がコースに属さないことを許可Field.Equals(value) <> true) Then
                    Me.利用者がコースに属さないことを許可Field = value
                    Me.RaisePropertyChanged("利用者がコースに属さないことを許可")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者によるアカウント作成有効() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者によるアカウント作成有効Field
            End Get
            Set
                If (Me.利用者によるアカウント作成有効Field.Equals(value) <> true) Then
                    Me.利用者によるアカウント作成有効Field = value
                    Me.RaisePropertyChanged("利用者によるアカウント作成有効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a separate member from 利用者によるアカウント作成有効. The serializer maps each by its own
        ''' exact name, so the two never share a value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者によるカウント作成を許可() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者によるカウント作成を許可Field
            End Get
            Set
                If (Me.利用者によるカウント作成を許可Field.Equals(value) <> true) Then
                    Me.利用者によるカウント作成を許可Field = value
                    Me.RaisePropertyChanged("利用者によるカウント作成を許可")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者による認証取消不可() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者による認証取消不可Field
            End Get
            Set
                If (Me.利用者による認証取消不可Field.Equals(value) <> true) Then
                    Me.利用者による認証取消不可Field = value
                    Me.RaisePropertyChanged("利用者による認証取消不可")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者本人がパスワードを設定する() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者本人がパスワードを設定するField
            End Get
            Set
                If (Me.利用者本人がパスワードを設定するField.Equals(value) <> true) Then
                    Me.利用者本人がパスワードを設定するField = value
                    Me.RaisePropertyChanged("利用者本人がパスワードを設定する")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Integer setting compared by value through Nullable.Equals. Example: 1 over 1 raises
        ''' nothing, while 1 over Nothing raises the event once.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者登録区分() As System.Nullable(Of Integer)
            Get
                Return Me.利用者登録区分Field
            End Get
            Set
                If (Me.利用者登録区分Field.Equals(value) <> true) Then
                    Me.利用者登録区分Field = value
                    Me.RaisePropertyChanged("利用者登録区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者管理者登録履歴有効() As System.Nullable(Of Boolean)
            Get
                Return Me.利用者管理者登録履歴有効Field
            End Get
            Set
                If (Me.利用者管理者登録履歴有効Field.Equals(value) <> true) Then
                    Me.利用者管理者登録履歴有効Field = value
                    Me.RaisePropertyChanged("利用者管理者登録履歴有効")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 同時アクセス数() As System.Nullable(Of Integer)
            Get
                Return Me.同時アクセス数Field
            End Get
            Set
                If (Me.同時アクセス数Field.Equals(value) <> true) Then
                    Me.同時アクセス数Field = value
                    Me.RaisePropertyChanged("同時アクセス数")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' No check ties this flag to 同時アクセス数. A True flag with Nothing as the count is stored
        ''' without complaint.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 同時アクセス有効() As System.Nullable(Of Boolean)
            Get
                Return Me.同時アクセス有効Field
            End Get
            Set
                If (Me.同時アクセス有効Field.Equals(value) <> true) Then
                    Me.同時アクセス有効Field = value
                    Me.RaisePropertyChanged("同時アクセス有効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Date.Equals compares ticks only and ignores Kind. Assigning the same instant with a
        ''' different Kind therefore counts as no change, and the field keeps its old Kind. 契約期間有効
        ''' drops Kind anyway through its string round trip.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 契約終了日() As System.Nullable(Of Date)
            Get
                Return Me.契約終了日Field
            End Get
            Set
                If (Me.契約終了日Field.Equals(value) <> true) Then
                    Me.契約終了日Field = value
                    Me.RaisePropertyChanged("契約終了日")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' 契約期間有効 does not consult this date; it looks only at the end date. A start date later
        ''' than now therefore does not make that property False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 契約開始日() As System.Nullable(Of Date)
            Get
                Return Me.契約開始日Field
            End Get
            Set
                If (Me.契約開始日Field.Equals(value) <> true) Then
                    Me.契約開始日Field = value
                    Me.RaisePropertyChanged("契約開始日")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as given, with no check against the other dates. Any ordering among 契約開始日, 契約終了日,
        ''' 年度開始日 and 登録日 is left to callers.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 年度開始日() As System.Nullable(Of Date)
            Get
                Return Me.年度開始日Field
            End Get
            Set
                If (Me.年度開始日Field.Equals(value) <> true) Then
                    Me.年度開始日Field = value
                    Me.RaisePropertyChanged("年度開始日")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 登録日() As System.Nullable(Of Date)
            Get
                Return Me.登録日Field
            End Get
            Set
                If (Me.登録日Field.Equals(value) <> true) Then
                    Me.登録日Field = value
                    Me.RaisePropertyChanged("登録日")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Reference comparison, as with the コース array. Assign a new array to notify listeners of
        ''' added or removed entries.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者() As 管理者()
            Get
                Return Me.管理者Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.管理者Field, value) <> true) Then
                    Me.管理者Field = value
                    Me.RaisePropertyChanged("管理者")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者本人がパスワードを設定する() As System.Nullable(Of Boolean)
            Get
                Return Me.管理者本人がパスワードを設定するField
            End Get
            Set
                If (Me.管理者本人がパスワードを設定するField.Equals(value) <> true) Then
                    Me.管理者本人がパスワードを設定するField = value
                    Me.RaisePropertyChanged("管理者本人がパスワードを設定する")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of 購入チェック製品 and 購入チェック管理機能無効 in this class. Nothing stops the flag being
        ''' True while the product string is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 購入チェック() As System.Nullable(Of Boolean)
            Get
                Return Me.購入チェックField
            End Get
            Set
                If (Me.購入チェックField.Equals(value) <> true) Then
                    Me.購入チェックField = value
                    Me.RaisePropertyChanged("購入チェック")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 購入チェック管理機能無効() As System.Nullable(Of Boolean)
            Get
                Return Me.購入チェック管理機能無効Field
            End Get
            Set
                If (Me.購入チェック管理機能無効Field.Equals(value) <> true) Then
                    Me.購入チェック管理機能無効Field = value
                    Me.RaisePropertyChanged("購入チェック管理機能無効")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' String compared by reference, as with the other string members. Nothing and an empty
        ''' string are kept distinct.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 購入チェック製品() As String
            Get
                Return Me.購入チェック製品Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.購入チェック製品Field, value) <> true) Then
                    Me.購入チェック製品Field = value
                    Me.RaisePropertyChanged("購入チェック製品")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Like 利用者登録区分, this Nullable(Of Integer) takes any value or Nothing and raises the event
        ''' only when the stored number or its presence changes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 運用区分() As System.Nullable(Of Integer)
            Get
                Return Me.運用区分Field
            End Get
            Set
                If (Me.運用区分Field.Equals(value) <> true) Then
                    Me.運用区分Field = value
                    Me.RaisePropertyChanged("運用区分")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Protected, so a derived class can raise notifications for properties it adds. RaiseEvent
        ''' does nothing when no handler is attached, so setters can call this on an unsubscribed
        ''' instance without error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Me is passed as sender, so a handler watching several schools can tell which
            ' instance changed. A new PropertyChangedEventArgs is created on each call.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
