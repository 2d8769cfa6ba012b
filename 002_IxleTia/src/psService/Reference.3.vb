' Defines two WCF data contracts: a course record holding mail, schedule, proficiency and
' exam-display settings, and a learner identifier made of four parts. Both use the same pattern.
' Each data member is a private field wrapped by a property, and the setter raises PropertyChanged
' only when the stored value changes. ExtensionData carries members that the contract does not
' declare. The course type also turns two serialized strings into objects on first read and caches
' them until a clear method is called. The identifier type adds value equality, factories that
' copy the four parts from other records, and a dotted text form that ToString writes and a parser
' reads back.
Option Strict On
Option Explicit On

Imports System.ServiceModel
Imports System.Runtime.Serialization

Namespace psService
    
    ''' <summary>
    ''' The DataContractAttribute Name and Namespace set the XML element name and namespace used on
    ''' the wire. Renaming the VB class leaves the contract unchanged, but editing Name or Namespace
    ''' stops the data from matching the service side. DebuggerStepThrough makes the debugger skip
    ''' these accessors when stepping.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="コース", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class コース
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds members that arrived in a message but are not declared here, so they are written
        ''' out again when the same instance is sent back. NonSerialized keeps it out of runtime
        ''' binary serialization, where it is not needed.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' OptionalField lets binary serialization read a stream that lacks this field and leave it
        ''' at its default. Every field in this class carries it. Data contract serialization goes
        ''' through the DataMember properties instead.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private psOfficeUnlocksField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private psTestUnlocksField As String

        ''' <summary>
        ''' Many settings in this class are Nullable(Of Boolean), so Nothing (not sent or not set)
        ''' stays distinct from False. Each reader must decide how to treat Nothing, as ダミーかどうか does
        ''' for ダミー.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private お久しぶりですメールField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private すべての問題の習熟度がAになりましたメールField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' A plain Integer rather than a Nullable, so a message without this member leaves it at 0
        ''' instead of Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースIDField As Integer

        ''' <summary>
        ''' The array fields hold related records. Their setters compare by reference, so changing
        ''' elements inside the same array raises no PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースメールメッセージField() As コースメールメッセージ

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースメール署名Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コースメール署名有効Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コース名Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コース科目Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コース科目を指定するField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private コース管理者Field() As コース管理者

        ''' <summary>
        ''' Both the nested スクール object and the separate スクールID string are carried, and nothing in
        ''' this class keeps the two in step.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールField As スクール

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スケジュールField() As スケジュール

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ダミーField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ナレローを使っていますかメールField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private メールサポート有効Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 一度ナレローを使ってみませんかメールField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 学習計画テンプレートField() As 学習計画テンプレート

        ''' <summary>
        ''' This flag is paired with the value in 定期メール日付値, as 定期メール曜日 is paired with 定期メール曜日値. The
        ''' class does not check a value's format or range, or tie it to its flag.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール日付Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール日付値Field As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール曜日Field As System.Nullable(Of Boolean)

        ''' <summary>
        ''' Nullable Integer with no range check here; any Integer, or Nothing, is accepted and
        ''' passed through unchanged.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール曜日値Field As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール月初Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール月末Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 定期メール毎日Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 未利用日数Field As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 登録日Field As System.Nullable(Of Date)

        ''' <summary>
        ''' A Double stored as given, with no bounds check, alongside the separate 目標正答確率指定有効 flag
        ''' that the class does not link to it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定値Field As System.Nullable(Of Double)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 目標正答確率指定有効Field As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 管理者にもメールを送信するField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度Cの問題が無くなりましたメールField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度の連続アップを許可するField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 習熟度をダウンさせるField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験直後に試験結果を表示しないField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験結果を表示しないField As System.Nullable(Of Boolean)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 過去の試験結果を表示するField As System.Nullable(Of Boolean)

        ''' <summary>
        ''' RaisePropertyChanged raises this after a setter has already stored the new value, so
        ''' handlers that read the property see the updated value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Cache for the parsed form of psTestUnlocks; Nothing means it has not been parsed yet. It
        ''' has no DataMember attribute, so data contract serialization skips it.
        ''' </summary>
        Private m_psTestUnlocksObject As psTestUnlocks
        ''' <summary>
        ''' Parses psTestUnlocks on the first read and returns the same cached instance on later
        ''' reads. Setting psTestUnlocks afterwards does not reset the cache, so call
        ''' psTestUnlocksObjectをクリア first or the old object comes back. Nothing in this class copies
        ''' edits made to the returned object back into the psTestUnlocks string.
        ''' </summary>
        Public ReadOnly Property psTestUnlocksObject As psTestUnlocks
            Get
                If m_psTestUnlocksObject Is Nothing Then
                    ' VB's = treats Nothing and "" as equal, so both an unset and an empty string
                    ' give a fresh default psTestUnlocks without any parse attempt.
                    If Me.psTestUnlocks = "" Then
                        m_psTestUnlocksObject = New psTestUnlocks
                    Else
                        ' Any exception thrown while parsing is not caught here. It reaches the
                        ' caller of the getter, the assignment does not happen, and the cache
                        ' stays Nothing, so the next read tries again.
                        m_psTestUnlocksObject = CommonCode.DataContract非シリアル化FromString(Of psTestUnlocks)(Me.psTestUnlocks)
                    End If
                End If
                Return m_psTestUnlocksObject
            End Get
        End Property

        ''' <summary>
        ''' Drops the cached object so that the next read of psTestUnlocksObject parses the current
        ''' psTestUnlocks text again. Edits held only in the old object are lost from this instance.
        ''' </summary>
        Public Sub psTestUnlocksObjectをクリア()
            m_psTestUnlocksObject = Nothing
        End Sub

        ''' <summary>
        ''' Works the same way as the psTestUnlocksObject cache, but for psOfficeUnlocks text. Only
        ''' psOfficeUnlocksObjectをクリア resets it.
        ''' </summary>
        Private m_psOfficeUnlocksObject As psOfficeUnlocks
        Public ReadOnly Property psOfficeUnlocksObject As psOfficeUnlocks
            Get
                If m_psOfficeUnlocksObject Is Nothing Then
                    If Me.psOfficeUnlocks = "" Then
                        m_psOfficeUnlocksObject = New psOfficeUnlocks
                    Else
                        m_psOfficeUnlocksObject = CommonCode.DataContract非シリアル化FromString(Of psOfficeUnlocks)(Me.psOfficeUnlocks)
                    End If
                End If
                Return m_psOfficeUnlocksObject
            End Get
        End Property

        ''' <summary>
        ''' Call this after assigning new psOfficeUnlocks text, otherwise psOfficeUnlocksObject
        ''' keeps returning the object parsed from the old text.
        ''' </summary>
        Public Sub psOfficeUnlocksObjectをクリア()
            m_psOfficeUnlocksObject = Nothing
        End Sub

        ''' <summary>
        ''' Turns the nullable ダミー into a plain Boolean: Nothing and False both give False, and only
        ''' True gives True.
        ''' </summary>
        Public ReadOnly Property ダミーかどうか As Boolean
            Get
                If ダミー.HasValue Then
                    Return ダミー.Value
                End If
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The data contract serializer fills this when reading. Keeping the same instance when the
        ''' object is sent again lets undeclared members round-trip.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property psOfficeUnlocks() As String
            Get
                Return Me.psOfficeUnlocksField
            End Get
            Set(ByVal value As String)
                ' Strings and arrays are compared by reference here. Assigning a different
                ' instance with equal text still stores it and raises PropertyChanged, while
                ' assigning the very same instance does nothing.
                If (Object.ReferenceEquals(Me.psOfficeUnlocksField, value) <> true) Then
                    Me.psOfficeUnlocksField = value
                    Me.RaisePropertyChanged("psOfficeUnlocks")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property psTestUnlocks() As String
            Get
                Return Me.psTestUnlocksField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.psTestUnlocksField, value) <> true) Then
                    Me.psTestUnlocksField = value
                    Me.RaisePropertyChanged("psTestUnlocks")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property お久しぶりですメール() As System.Nullable(Of Boolean)
            Get
                Return Me.お久しぶりですメールField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                ' Nullable Equals treats two Nothing values as equal and otherwise compares the
                ' values. So only a real change of value or of HasValue raises PropertyChanged.
                ' For example, setting False over Nothing raises it, and setting False over False
                ' does not.
                If (Me.お久しぶりですメールField.Equals(value) <> true) Then
                    Me.お久しぶりですメールField = value
                    Me.RaisePropertyChanged("お久しぶりですメール")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property すべての問題の習熟度がAになりましたメール() As System.Nullable(Of Boolean)
            Get
                Return Me.すべての問題の習熟度がAになりましたメールField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.すべての問題の習熟度がAになりましたメールField.Equals(value) <> true) Then
                    Me.すべての問題の習熟度がAになりましたメールField = value
                    Me.RaisePropertyChanged("すべての問題の習熟度がAになりましたメール")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースID() As Integer
            Get
                Return Me.コースIDField
            End Get
            Set(ByVal value As Integer)
                ' Integer Equals compares values, so assigning the current コースID again raises no
                ' event.
                If (Me.コースIDField.Equals(value) <> true) Then
                    Me.コースIDField = value
                    Me.RaisePropertyChanged("コースID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースメールメッセージ() As コースメールメッセージ()
            Get
                Return Me.コースメールメッセージField
            End Get
            Set(ByVal value() As コースメールメッセージ)
                ' The whole array is replaced by reference; the previous array is neither copied
                ' nor cleared, so other holders of it keep their contents.
                If (Object.ReferenceEquals(Me.コースメールメッセージField, value) <> true) Then
                    Me.コースメールメッセージField = value
                    Me.RaisePropertyChanged("コースメールメッセージ")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースメール署名() As String
            Get
                Return Me.コースメール署名Field
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.コースメール署名Field, value) <> true) Then
                    Me.コースメール署名Field = value
                    Me.RaisePropertyChanged("コースメール署名")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コースメール署名有効() As System.Nullable(Of Boolean)
            Get
                Return Me.コースメール署名有効Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.コースメール署名有効Field.Equals(value) <> true) Then
                    Me.コースメール署名有効Field = value
                    Me.RaisePropertyChanged("コースメール署名有効")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース名() As String
            Get
                Return Me.コース名Field
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.コース名Field, value) <> true) Then
                    Me.コース名Field = value
                    Me.RaisePropertyChanged("コース名")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース科目() As String
            Get
                Return Me.コース科目Field
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.コース科目Field, value) <> true) Then
                    Me.コース科目Field = value
                    Me.RaisePropertyChanged("コース科目")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース科目を指定する() As System.Nullable(Of Boolean)
            Get
                Return Me.コース科目を指定するField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.コース科目を指定するField.Equals(value) <> true) Then
                    Me.コース科目を指定するField = value
                    Me.RaisePropertyChanged("コース科目を指定する")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property コース管理者() As コース管理者()
            Get
                Return Me.コース管理者Field
            End Get
            Set(ByVal value() As コース管理者)
                If (Object.ReferenceEquals(Me.コース管理者Field, value) <> true) Then
                    Me.コース管理者Field = value
                    Me.RaisePropertyChanged("コース管理者")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクール() As スクール
            Get
                Return Me.スクールField
            End Get
            Set(ByVal value As スクール)
                ' Assigning a new スクール instance with identical contents still counts as a change,
                ' because only references are compared.
                If (Object.ReferenceEquals(Me.スクールField, value) <> true) Then
                    Me.スクールField = value
                    Me.RaisePropertyChanged("スクール")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スケジュール() As スケジュール()
            Get
                Return Me.スケジュールField
            End Get
            Set(ByVal value() As スケジュール)
                If (Object.ReferenceEquals(Me.スケジュールField, value) <> true) Then
                    Me.スケジュールField = value
                    Me.RaisePropertyChanged("スケジュール")
                End If
            End Set
        End Property

        ''' <summary>
        ''' The raw three-state flag. ダミーかどうか gives the Boolean view, with Nothing read as False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ダミー() As System.Nullable(Of Boolean)
            Get
                Return Me.ダミーField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.ダミーField.Equals(value) <> true) Then
                    Me.ダミーField = value
                    Me.RaisePropertyChanged("ダミー")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ナレローを使っていますかメール() As System.Nullable(Of Boolean)
            Get
                Return Me.ナレローを使っていますかメールField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.ナレローを使っていますかメールField.Equals(value) <> true) Then
                    Me.ナレローを使っていますかメールField = value
                    Me.RaisePropertyChanged("ナレローを使っていますかメール")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property メールサポート有効() As System.Nullable(Of Boolean)
            Get
                Return Me.メールサポート有効Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.メールサポート有効Field.Equals(value) <> true) Then
                    Me.メールサポート有効Field = value
                    Me.RaisePropertyChanged("メールサポート有効")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 一度ナレローを使ってみませんかメール() As System.Nullable(Of Boolean)
            Get
                Return Me.一度ナレローを使ってみませんかメールField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.一度ナレローを使ってみませんかメールField.Equals(value) <> true) Then
                    Me.一度ナレローを使ってみませんかメールField = value
                    Me.RaisePropertyChanged("一度ナレローを使ってみませんかメール")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 学習計画テンプレート() As 学習計画テンプレート()
            Get
                Return Me.学習計画テンプレートField
            End Get
            Set(ByVal value() As 学習計画テンプレート)
                If (Object.ReferenceEquals(Me.学習計画テンプレートField, value) <> true) Then
                    Me.学習計画テンプレートField = value
                    Me.RaisePropertyChanged("学習計画テンプレート")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール日付() As System.Nullable(Of Boolean)
            Get
                Return Me.定期メール日付Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.定期メール日付Field.Equals(value) <> true) Then
                    Me.定期メール日付Field = value
                    Me.RaisePropertyChanged("定期メール日付")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール日付値() As String
            Get
                Return Me.定期メール日付値Field
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.定期メール日付値Field, value) <> true) Then
                    Me.定期メール日付値Field = value
                    Me.RaisePropertyChanged("定期メール日付値")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール曜日() As System.Nullable(Of Boolean)
            Get
                Return Me.定期メール曜日Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.定期メール曜日Field.Equals(value) <> true) Then
                    Me.定期メール曜日Field = value
                    Me.RaisePropertyChanged("定期メール曜日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール曜日値() As System.Nullable(Of Integer)
            Get
                Return Me.定期メール曜日値Field
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                If (Me.定期メール曜日値Field.Equals(value) <> true) Then
                    Me.定期メール曜日値Field = value
                    Me.RaisePropertyChanged("定期メール曜日値")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール月初() As System.Nullable(Of Boolean)
            Get
                Return Me.定期メール月初Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.定期メール月初Field.Equals(value) <> true) Then
                    Me.定期メール月初Field = value
                    Me.RaisePropertyChanged("定期メール月初")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール月末() As System.Nullable(Of Boolean)
            Get
                Return Me.定期メール月末Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.定期メール月末Field.Equals(value) <> true) Then
                    Me.定期メール月末Field = value
                    Me.RaisePropertyChanged("定期メール月末")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 定期メール毎日() As System.Nullable(Of Boolean)
            Get
                Return Me.定期メール毎日Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.定期メール毎日Field.Equals(value) <> true) Then
                    Me.定期メール毎日Field = value
                    Me.RaisePropertyChanged("定期メール毎日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 未利用日数() As System.Nullable(Of Integer)
            Get
                Return Me.未利用日数Field
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                If (Me.未利用日数Field.Equals(value) <> true) Then
                    Me.未利用日数Field = value
                    Me.RaisePropertyChanged("未利用日数")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 登録日() As System.Nullable(Of Date)
            Get
                Return Me.登録日Field
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                ' Nullable(Of Date) Equals compares the full Date value including time, so the
                ' same day with a different time of day counts as a change.
                If (Me.登録日Field.Equals(value) <> true) Then
                    Me.登録日Field = value
                    Me.RaisePropertyChanged("登録日")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定値() As System.Nullable(Of Double)
            Get
                Return Me.目標正答確率指定値Field
            End Get
            Set(ByVal value As System.Nullable(Of Double))
                ' Double.Equals treats NaN as equal to NaN, so assigning NaN over NaN raises
                ' nothing, while any other different number, or Nothing against a value, raises
                ' PropertyChanged.
                If (Me.目標正答確率指定値Field.Equals(value) <> true) Then
                    Me.目標正答確率指定値Field = value
                    Me.RaisePropertyChanged("目標正答確率指定値")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 目標正答確率指定有効() As System.Nullable(Of Boolean)
            Get
                Return Me.目標正答確率指定有効Field
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.目標正答確率指定有効Field.Equals(value) <> true) Then
                    Me.目標正答確率指定有効Field = value
                    Me.RaisePropertyChanged("目標正答確率指定有効")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 管理者にもメールを送信する() As System.Nullable(Of Boolean)
            Get
                Return Me.管理者にもメールを送信するField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.管理者にもメールを送信するField.Equals(value) <> true) Then
                    Me.管理者にもメールを送信するField = value
                    Me.RaisePropertyChanged("管理者にもメールを送信する")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度Cの問題が無くなりましたメール() As System.Nullable(Of Boolean)
            Get
                Return Me.習熟度Cの問題が無くなりましたメールField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.習熟度Cの問題が無くなりましたメールField.Equals(value) <> true) Then
                    Me.習熟度Cの問題が無くなりましたメールField = value
                    Me.RaisePropertyChanged("習熟度Cの問題が無くなりましたメール")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度の連続アップを許可する() As System.Nullable(Of Boolean)
            Get
                Return Me.習熟度の連続アップを許可するField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.習熟度の連続アップを許可するField.Equals(value) <> true) Then
                    Me.習熟度の連続アップを許可するField = value
                    Me.RaisePropertyChanged("習熟度の連続アップを許可する")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 習熟度をダウンさせる() As System.Nullable(Of Boolean)
            Get
                Return Me.習熟度をダウンさせるField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.習熟度をダウンさせるField.Equals(value) <> true) Then
                    Me.習熟度をダウンさせるField = value
                    Me.RaisePropertyChanged("習熟度をダウンさせる")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験直後に試験結果を表示しない() As System.Nullable(Of Boolean)
            Get
                Return Me.試験直後に試験結果を表示しないField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.試験直後に試験結果を表示しないField.Equals(value) <> true) Then
                    Me.試験直後に試験結果を表示しないField = value
                    Me.RaisePropertyChanged("試験直後に試験結果を表示しない")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験結果を表示しない() As System.Nullable(Of Boolean)
            Get
                Return Me.試験結果を表示しないField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.試験結果を表示しないField.Equals(value) <> true) Then
                    Me.試験結果を表示しないField = value
                    Me.RaisePropertyChanged("試験結果を表示しない")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 過去の試験結果を表示する() As System.Nullable(Of Boolean)
            Get
                Return Me.過去の試験結果を表示するField
            End Get
            Set(ByVal value As System.Nullable(Of Boolean))
                If (Me.過去の試験結果を表示するField.Equals(value) <> true) Then
                    Me.過去の試験結果を表示するField = value
                    Me.RaisePropertyChanged("過去の試験結果を表示する")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Every setter passes its own property name as a string literal. Renaming a property means
        ''' changing that literal too, or bound listeners will watch for the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' WCF data contract for a learner identifier. It is made of 利用者識別区分, スクールID, an optional 利用者ID
    ''' and DalrorioUniqueKey, which Equals compares and ToString joins as text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="利用者識別子", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Public Class 利用者識別子
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Plays the same role as in コース: it keeps undeclared incoming members for the return trip,
        ''' and binary serialization leaves it out.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DalrorioUniqueKeyField As String

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String

        ''' <summary>
        ''' Nothing here means the identifier has no 利用者ID. Equals and the text parser both treat
        ''' that as a separate case rather than as 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)

        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別区分Field As String

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Two identifiers are equal only when 利用者識別区分, スクールID, 利用者ID and DalrorioUniqueKey all
        ''' match. The argument is cast with DirectCast, so it must be a 利用者識別子. VB's &lt;&gt; on
        ''' strings treats Nothing and "" as the same, so a field parsed back as "" still matches
        ''' one that was Nothing.
        ''' </summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            ' obj must also not be Nothing: DirectCast passes Nothing through, and reading
            ' dest.利用者ID on the next line would then throw NullReferenceException.
            Dim dest As 利用者識別子 = DirectCast(obj, 利用者識別子)

            ' Branches on whether the other side has a 利用者ID. Worked case: if A has 利用者ID 42 and B
            ' has none, A.Equals(B) takes the second branch and fails because A's 利用者ID IsNot
            ' Nothing. B.Equals(A) takes the first branch and fails because Nothing.Equals(42) is
            ' False. The result is the same in both directions.
            If dest.利用者ID IsNot Nothing Then
                ' With a 利用者ID on the other side, Nullable Equals compares the numbers, so 42
                ' matches only 42. The three string parts are compared as text with <>.
                If 利用者識別区分 <> dest.利用者識別区分 OrElse スクールID <> dest.スクールID OrElse Not 利用者ID.Equals(dest.利用者ID) OrElse DalrorioUniqueKey <> dest.DalrorioUniqueKey Then
                    Return False
                End If
            Else
                ' With no 利用者ID on the other side, this side must have none either. The three
                ' string parts must still match.
                If 利用者識別区分 <> dest.利用者識別区分 OrElse スクールID <> dest.スクールID OrElse 利用者ID IsNot Nothing OrElse DalrorioUniqueKey <> dest.DalrorioUniqueKey Then
                    Return False
                End If
            End If

            ' Reached only when none of the checks above found a difference.
            Return True
        End Function

        ''' <summary>
        ''' Copies the four parts that Equals compares from a CATログ. An identifier built from a log
        ''' and one built from an アンケート are therefore Equal whenever those four parts match.
        ''' </summary>
        Public Shared Function Get利用者識別子FromCATログ(ByVal log As CATログ) As 利用者識別子
            Return New 利用者識別子 With {
                .利用者識別区分 = log.利用者識別区分,
                .スクールID = log.スクールID,
                .利用者ID = log.利用者ID,
                .DalrorioUniqueKey = log.DalrorioUniqueKey
            }
        End Function

        ''' <summary>
        ''' Uses the same four-part copy as Get利用者識別子FromCATログ, reading the fields of an アンケート
        ''' instead.
        ''' </summary>
        Public Shared Function Get利用者識別子Fromアンケート(ByVal questionary As アンケート) As 利用者識別子
            Return New 利用者識別子 With {
                .利用者識別区分 = questionary.利用者識別区分,
                .スクールID = questionary.スクールID,
                .利用者ID = questionary.利用者ID,
                .DalrorioUniqueKey = questionary.DalrorioUniqueKey
            }
        End Function

        ''' <summary>
        ''' Expects text in the form 利用者識別区分.スクールID.利用者ID.DalrorioUniqueKey, the same layout ToString
        ''' writes. For example, "K.S1.42.U9" gives 利用者識別区分 "K", スクールID "S1", 利用者ID 42 and
        ''' DalrorioUniqueKey "U9". "K.S1..U9" gives the same fields with no 利用者ID. The text must
        ''' split into at least four parts, because tokens(0) to tokens(3) are read without a length
        ''' check. Any parts after the fourth are ignored.
        ''' </summary>
        Public Shared Function Get利用者識別子From利用者識別子文字列(ByVal 利用者識別子文字列 As String) As 利用者識別子
            ' Split from the VB runtime keeps empty parts, so "K.S1..U9" yields four tokens with
            ' "" as the third rather than collapsing to three.
            Dim tokens As String() = Split(利用者識別子文字列, ".")
            ' An empty third part means no 利用者ID. Checking it first avoids converting "" with
            ' CType, which would throw InvalidCastException.
            If tokens(2) = "" Then
                Return New 利用者識別子 With {
                    .利用者識別区分 = tokens(0),
                    .スクールID = tokens(1),
                    .利用者ID = Nothing,
                    .DalrorioUniqueKey = tokens(3)
                }
            Else
                ' Here the third part must be text that converts to Integer. Text such as "abc"
                ' makes CType throw InvalidCastException, and the exception is not caught in this
                ' method.
                Return New 利用者識別子 With {
                    .利用者識別区分 = tokens(0),
                    .スクールID = tokens(1),
                    .利用者ID = CType(tokens(2), Integer),
                    .DalrorioUniqueKey = tokens(3)
                }
            End If
        End Function

        Public Overrides Function ToString() As String
            ' Joins the four parts with "." in the order the parser reads them back. A dot inside
            ' any part adds tokens and shifts the fields. For example, スクールID "S.1" with 利用者ID 42
            ' writes "K.S.1.42.U9", which parses back as スクールID "S", 利用者ID 1 and DalrorioUniqueKey
            ' "42".
            Return Me.利用者識別区分 & "." & スクールID & "." & CommonCode.NothingToAnyValue(利用者ID, "") & "." & DalrorioUniqueKey
        End Function

        ''' <summary>
        ''' Like コース.ExtensionData, this keeps the serializer's record of undeclared members so they
        ''' are sent again unchanged.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DalrorioUniqueKey() As String
            Get
                Return Me.DalrorioUniqueKeyField
            End Get
            Set(ByVal value As String)
                ' This setter checks references, while Equals compares the text. Assigning an
                ' equal but distinct string raises PropertyChanged here, even though Equals would
                ' still treat the identifier as unchanged.
                If (Object.ReferenceEquals(Me.DalrorioUniqueKeyField, value) <> true) Then
                    Me.DalrorioUniqueKeyField = value
                    Me.RaisePropertyChanged("DalrorioUniqueKey")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property スクールID() As String
            Get
                Return Me.スクールIDField
            End Get
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.スクールIDField, value) <> true) Then
                    Me.スクールIDField = value
                    Me.RaisePropertyChanged("スクールID")
                End If
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As System.Nullable(Of Integer)
            Get
                Return Me.利用者IDField
            End Get
            Set(ByVal value As System.Nullable(Of Integer))
                ' Nullable Equals means switching between Nothing and a number, or between two
                ' numbers, raises PropertyChanged, and reassigning the same number does not.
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
            Set(ByVal value As String)
                If (Object.ReferenceEquals(Me.利用者識別区分Field, value) <> true) Then
                    Me.利用者識別区分Field = value
                    Me.RaisePropertyChanged("利用者識別区分")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Every setter in this class calls this after storing its field, passing the matching
        ''' property name as a literal string.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
