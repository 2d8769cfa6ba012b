Namespace psService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CATログ", [Namespace]:="http://schemas.datacontract.org/2004/07/WCFServiceWebRole1"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CATログ
        Inherits Object
            Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' DataContractSerializer stores members sent by the service but unknown to this class
        ''' here, through IExtensibleDataObject. It writes them back when the object is serialized
        ''' again, so a round trip through this client keeps them. NonSerialized only affects the
        ''' Serializable formatter path, which leaves this object out. The contract's wire name
        ''' comes from the Name and Namespace in DataContractAttribute, so renaming the class does
        ''' not change what the service sees, but changing the Namespace stops the contract
        ''' matching.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets formatter-based deserialization accept a stream that lacks this field
        ''' instead of failing. Every data field below carries the same attribute.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATLearningRecordsField As String
        
        ''' <summary>
        ''' CATVersionField stays Nothing on a new instance and after deserializing a message that
        ''' omits it. DataMemberAttribute on its property leaves IsRequired at its default of False,
        ''' so the missing element is not an error.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATVersionField As String
        
        ''' <summary>
        ''' This is a plain Integer, not a Nullable. An absent value reads as 0 and cannot be told
        ''' apart from a real 0. The same holds for ランク and 総数.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CATログIDField As Integer
        
        ''' <summary>
        ''' This holds the serialized per-question log that 情報量 parses. Assigning it raises
        ''' PropertyChanged under this name only, never for 情報量.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CAT詳細ログField As String
        
        ''' <summary>
        ''' This is the last segment of 利用者識別子文字列. Changing it, 利用者識別区分, スクールID or 利用者ID alters that
        ''' string, but no PropertyChanged is raised for it.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DalrorioUniqueKeyField As String
        
        ''' <summary>
        ''' Office区分Field and Office区分cField are two independent strings. Neither setter reads or
        ''' writes the other field, so keeping them consistent is up to whoever assigns them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分Field As String
        
        ''' <summary>
        ''' Assigning Office区分c raises PropertyChanged only for "Office区分c", never for "Office区分". A
        ''' binding on one of them does not refresh when the other changes.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分cField As String
        
        ''' <summary>
        ''' There are three states: Nothing means no value was sent, which differs from False. This
        ''' applies to every Nullable(Of Boolean) field here.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Office区分相関有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' スクールIDField is kept as text exactly as assigned. Its setter trims, pads or converts
        ''' nothing, so two IDs that differ only in spacing or leading zeros are stored as different
        ''' values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクールIDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private スクール区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ハンドルネームField As String
        
        ''' <summary>
        ''' ランクField is 0 on a freshly created instance. Assigning 0 through the ランク setter on that
        ''' instance therefore raises no PropertyChanged, because Integer.Equals(0) finds no change.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ランクField As Integer
        
        ''' <summary>
        ''' Nothing means no value was sent, which differs from 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 偏差値Field As System.Nullable(Of Double)
        
        ''' <summary>
        ''' This is Nullable and forms the third segment of 利用者識別子文字列.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者IDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' 利用者識別区分Field accepts any String, including Nothing. Its setter runs no check against a
        ''' set of allowed codes before storing the value.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 利用者識別区分Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 削除Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' 反応項目数, 項目数, 正答数 and 得点 are stored independently, and no setter compares one with
        ''' another. For example, 正答数 = 12 with 項目数 = 10 is stored as given.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 反応項目数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 収束値Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 得点Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 正答数Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 氏名Field As String
        
        ''' <summary>
        ''' 直前CATログIDField is a Nullable key kept apart from the plain Integer CATログIDField. Nothing
        ''' here and 0 in CATログID are distinct states, and no setter links the two values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前CATログIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' 直前Office区分ログIDField follows the same Nullable rule as 直前CATログIDField. Nothing means no
        ''' earlier log ID was sent, which differs from 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前Office区分ログIDField As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前問題を出題しないField As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 直前能力継承有効Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 科目IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 終了方法_収束値Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 終了方法_試験時間Field As System.Nullable(Of Boolean)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 終了方法_項目数Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' With EmitDefaultValue left at its default of True on the DataMember, a 総数 of 0 is still
        ''' written as an element when the object is serialized. It is not dropped from the message.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 総数Field As Integer
        
        ''' <summary>
        ''' 能力Field and 開始能力Field are separate Nullable(Of Double) values. Setting one never copies
        ''' into or raises PropertyChanged for the other.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 能力Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 苦手意識_OfficeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 苦手意識_PC操作Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 苦手意識と能力有効Field As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' 試験実施回数Field is Nullable(Of Integer). Nothing means no count was sent, which differs from
        ''' a count of 0.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験実施回数Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' This value is in seconds, while 試験時間_分 is in minutes. A 25-minute limit is 1500 seconds,
        ''' so convert units before comparing the two.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験実施時間_秒Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験時間_分Field As System.Nullable(Of Integer)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験終了区分Field As String
        
        ''' <summary>
        ''' Nothing means the service sent no value. Check HasValue on both times before computing a
        ''' duration.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験終了時間Field As System.Nullable(Of Date)
        
        ''' <summary>
        ''' 試験開始時間Field is a Nullable(Of Date), that is Nullable(Of DateTime). Its DateTime.Kind is
        ''' whatever the deserializer or the caller supplied; no setter converts it to local time or
        ''' UTC.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 試験開始時間Field As System.Nullable(Of Date)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 開始能力Field As System.Nullable(Of Double)
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 開始能力区分Field As String
        
        ''' <summary>
        ''' 集計単位1Field and 集計単位2Field are two unrelated strings. Neither setter reads the other
        ''' field.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 集計単位1Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 集計単位2Field As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private 項目数Field As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Browsable(False) hides this from designers and property grids. It exists to satisfy
        ''' IExtensibleDataObject, not as data to edit.
        ''' </summary>
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                ' The getter returns the stored ExtensionDataObject reference itself, not a copy.
                ' Assigning it to a second CATログ makes both objects carry the same unknown members
                ' when they are serialized.
                Return Me.extensionDataField
            End Get
            Set
                ' Unlike the data properties, this setter has no equality check and raises no
                ' PropertyChanged. The serializer assigns it during deserialization without
                ' notifying any binding.
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because DataMember is on the property, the serializer reads and writes through the
        ''' getter and setter. Deserialization therefore runs each setter and can raise
        ''' PropertyChanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATLearningRecords() As String
            Get
                ' The getter simply returns the field. It reads Nothing until a setter or the
                ' serializer has assigned a value.
                Return Me.CATLearningRecordsField
            End Get
            Set
                ' Strings are compared by reference, so assigning an equal but distinct String
                ' instance still stores it and raises PropertyChanged. Only assigning the same
                ' instance is skipped. Every String setter in this class follows this pattern.
                If (Object.ReferenceEquals(Me.CATLearningRecordsField, value) <> true) Then
                    ' The field is assigned before RaisePropertyChanged is called. A handler that
                    ' reads CATLearningRecords from the sender therefore sees the new value;
                    ' reversing the two lines would hand handlers the old one.
                    Me.CATLearningRecordsField = value
                    Me.RaisePropertyChanged("CATLearningRecords")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' DataMemberAttribute has no Name argument here, so the element name on the wire is the
        ''' property name itself. Renaming CATVersion changes the element the service must send and
        ''' receive.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATVersion() As String
            Get
                Return Me.CATVersionField
            End Get
            Set
                ' Assigning Nothing when the field is already Nothing makes ReferenceEquals return
                ' True. The setter then stores nothing and raises no event.
                If (Object.ReferenceEquals(Me.CATVersionField, value) <> true) Then
                    Me.CATVersionField = value
                    Me.RaisePropertyChanged("CATVersion")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Members without an Order are serialized in ordinal order of their names.
        ''' CATLearningRecords, CATVersion, CATログID and CAT詳細ログ come before DalrorioUniqueKey and
        ''' the Office区分 members, and the katakana names such as スクールID come before the kanji names.
        ''' Giving one member an Order moves it after all unordered members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CATログID() As Integer
            Get
                Return Me.CATログIDField
            End Get
            Set
                ' Value types compare by value, so assigning the current number again raises no
                ' event.
                If (Me.CATログIDField.Equals(value) <> true) Then
                    ' Tracing a fresh instance: CATログID starts at 0. Assigning 42 stores it and
                    ' raises "CATログID", and assigning 42 again is skipped by the Equals check.
                    Me.CATログIDField = value
                    Me.RaisePropertyChanged("CATログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CAT詳細ログ() As String
            Get
                Return Me.CAT詳細ログField
            End Get
            Set
                ' The log text is replaced as a whole on each assignment. Changing its content
                ' means assigning a new String, which then raises PropertyChanged under "CAT詳細ログ".
                If (Object.ReferenceEquals(Me.CAT詳細ログField, value) <> true) Then
                    Me.CAT詳細ログField = value
                    Me.RaisePropertyChanged("CAT詳細ログ")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DalrorioUniqueKey() As String
            Get
                Return Me.DalrorioUniqueKeyField
            End Get
            Set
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
        Public Property Office区分c() As String
            Get
                Return Me.Office区分cField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Office区分cField, value) <> true) Then
                    Me.Office区分cField = value
                    Me.RaisePropertyChanged("Office区分c")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Office区分相関有効() As System.Nullable(Of Boolean)
            Get
                ' In a VB If statement, a Nothing Nullable(Of Boolean) takes the same path as
                ' False. Code that must tell "not sent" from False has to test HasValue first.
                Return Me.Office区分相関有効Field
            End Get
            Set
                ' Nullable Equals treats two Nothing values as equal and Nothing as unequal to any
                ' value. So setting Nothing over Nothing raises no event, while changing Nothing
                ' to False does.
                If (Me.Office区分相関有効Field.Equals(value) <> true) Then
                    Me.Office区分相関有効Field = value
                    Me.RaisePropertyChanged("Office区分相関有効")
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
        Public Property ランク() As Integer
            Get
                Return Me.ランクField
            End Get
            Set
                ' The setter takes any Integer, including negative values, and stores it
                ' unchanged. No range is enforced for ランク.
                If (Me.ランクField.Equals(value) <> true) Then
                    Me.ランクField = value
                    Me.RaisePropertyChanged("ランク")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 偏差値() As System.Nullable(Of Double)
            Get
                Return Me.偏差値Field
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and -0.0 as equal to 0.0, unlike the =
                ' operator. Assigning NaN over NaN, or -0.0 over 0.0, leaves the field unchanged
                ' and raises no event.
                If (Me.偏差値Field.Equals(value) <> true) Then
                    Me.偏差値Field = value
                    Me.RaisePropertyChanged("偏差値")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 利用者ID() As System.Nullable(Of Integer)
            Get
                Return Me.利用者IDField
            End Get
            Set
                ' Worked cases: Nothing to 0 stores 0 and raises "利用者ID"; 0 to 0 raises nothing; 0
                ' to Nothing raises again. Reading .Value while it is Nothing throws
                ' InvalidOperationException.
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
                ' With 削除 = Nothing, both "If 削除 Then" and "If Not 削除 Then" skip their branch,
                ' because Not Nothing is still Nothing. Test HasValue to handle the unsent case on
                ' purpose.
                If (Me.削除Field.Equals(value) <> true) Then
                    Me.削除Field = value
                    Me.RaisePropertyChanged("削除")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 反応項目数() As System.Nullable(Of Integer)
            Get
                Return Me.反応項目数Field
            End Get
            Set
                If (Me.反応項目数Field.Equals(value) <> true) Then
                    Me.反応項目数Field = value
                    Me.RaisePropertyChanged("反応項目数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 収束値() As System.Nullable(Of Double)
            Get
                Return Me.収束値Field
            End Get
            Set
                ' Equals compares exact binary values, so assigning 0.1 + 0.2
                ' (0.30000000000000004) over a stored 0.3 counts as a change. It overwrites the
                ' field and raises "収束値".
                If (Me.収束値Field.Equals(value) <> true) Then
                    Me.収束値Field = value
                    Me.RaisePropertyChanged("収束値")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 得点() As System.Nullable(Of Integer)
            Get
                Return Me.得点Field
            End Get
            Set
                ' 得点 accepts any Integer or Nothing. The setter does not derive it from 正答数 or
                ' from any other member.
                If (Me.得点Field.Equals(value) <> true) Then
                    Me.得点Field = value
                    Me.RaisePropertyChanged("得点")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 正答数() As System.Nullable(Of Integer)
            Get
                Return Me.正答数Field
            End Get
            Set
                If (Me.正答数Field.Equals(value) <> true) Then
                    Me.正答数Field = value
                    Me.RaisePropertyChanged("正答数")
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
        Public Property 直前CATログID() As System.Nullable(Of Integer)
            Get
                Return Me.直前CATログIDField
            End Get
            Set
                ' Assigning the same key again raises nothing. Assigning Nothing over a stored key
                ' raises "直前CATログID" and clears it.
                If (Me.直前CATログIDField.Equals(value) <> true) Then
                    Me.直前CATログIDField = value
                    Me.RaisePropertyChanged("直前CATログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前Office区分ログID() As System.Nullable(Of Integer)
            Get
                Return Me.直前Office区分ログIDField
            End Get
            Set
                If (Me.直前Office区分ログIDField.Equals(value) <> true) Then
                    Me.直前Office区分ログIDField = value
                    Me.RaisePropertyChanged("直前Office区分ログID")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 直前問題を出題しない() As System.Nullable(Of Boolean)
            Get
                Return Me.直前問題を出題しないField
            End Get
            Set
                ' 直前問題を出題しない and 直前能力継承有効 are independent flags. Setting one never changes the
                ' other or raises an event under the other's name.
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
        Public Property 科目ID() As String
            Get
                Return Me.科目IDField
            End Get
            Set
                ' 科目ID is compared by reference like every String property. Two subjects whose IDs
                ' differ only in letter case are stored as different values.
                If (Object.ReferenceEquals(Me.科目IDField, value) <> true) Then
                    Me.科目IDField = value
                    Me.RaisePropertyChanged("科目ID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' These are three separate nullable flags, and nothing in this class limits how many of
        ''' them are True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 終了方法_収束値() As System.Nullable(Of Boolean)
            Get
                Return Me.終了方法_収束値Field
            End Get
            Set
                ' Setting one 終了方法 flag to True does not clear the other two. A caller wanting
                ' exactly one active method must assign False to the others itself.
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
        Public Property 総数() As Integer
            Get
                Return Me.総数Field
            End Get
            Set
                ' Worked case: a new instance holds 0. Assigning 10 raises "総数", while assigning 0
                ' back raises it again, because both moves are real changes to the stored Integer.
                If (Me.総数Field.Equals(value) <> true) Then
                    Me.総数Field = value
                    Me.RaisePropertyChanged("総数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 能力() As System.Nullable(Of Double)
            Get
                Return Me.能力Field
            End Get
            Set
                ' The -0.0 and NaN rules of Double.Equals apply here too. A stored 0.0 is kept
                ' when -0.0 is assigned, so the sign of zero is not preserved through this setter.
                If (Me.能力Field.Equals(value) <> true) Then
                    Me.能力Field = value
                    Me.RaisePropertyChanged("能力")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 苦手意識_Office() As String
            Get
                Return Me.苦手意識_OfficeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.苦手意識_OfficeField, value) <> true) Then
                    Me.苦手意識_OfficeField = value
                    Me.RaisePropertyChanged("苦手意識_Office")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 苦手意識_PC操作() As String
            Get
                Return Me.苦手意識_PC操作Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.苦手意識_PC操作Field, value) <> true) Then
                    Me.苦手意識_PC操作Field = value
                    Me.RaisePropertyChanged("苦手意識_PC操作")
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
        Public Property 試験実施回数() As System.Nullable(Of Integer)
            Get
                Return Me.試験実施回数Field
            End Get
            Set
                If (Me.試験実施回数Field.Equals(value) <> true) Then
                    Me.試験実施回数Field = value
                    Me.RaisePropertyChanged("試験実施回数")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験実施時間_秒() As System.Nullable(Of Integer)
            Get
                Return Me.試験実施時間_秒Field
            End Get
            Set
                ' Setting 試験実施時間_秒 does not update 試験時間_分 or raise PropertyChanged under its name.
                ' The two are stored and notified separately.
                If (Me.試験実施時間_秒Field.Equals(value) <> true) Then
                    Me.試験実施時間_秒Field = value
                    Me.RaisePropertyChanged("試験実施時間_秒")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験時間_分() As System.Nullable(Of Integer)
            Get
                Return Me.試験時間_分Field
            End Get
            Set
                If (Me.試験時間_分Field.Equals(value) <> true) Then
                    Me.試験時間_分Field = value
                    Me.RaisePropertyChanged("試験時間_分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験終了区分() As String
            Get
                Return Me.試験終了区分Field
            End Get
            Set
                If (Object.ReferenceEquals(Me.試験終了区分Field, value) <> true) Then
                    Me.試験終了区分Field = value
                    Me.RaisePropertyChanged("試験終了区分")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験終了時間() As System.Nullable(Of Date)
            Get
                Return Me.試験終了時間Field
            End Get
            Set
                ' DateTime.Equals compares only Ticks and ignores Kind. Assigning 10:00 with Kind
                ' Utc over a stored 10:00 with Kind Local counts as no change, so the field keeps
                ' the old Local value and no event is raised.
                If (Me.試験終了時間Field.Equals(value) <> true) Then
                    Me.試験終了時間Field = value
                    Me.RaisePropertyChanged("試験終了時間")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 試験開始時間() As System.Nullable(Of Date)
            Get
                Return Me.試験開始時間Field
            End Get
            Set
                ' No setter requires the start to precede the end. A start of 10:30 and an end of
                ' 10:05 are both accepted, and subtracting their Values gives a TimeSpan of minus
                ' 25 minutes.
                If (Me.試験開始時間Field.Equals(value) <> true) Then
                    Me.試験開始時間Field = value
                    Me.RaisePropertyChanged("試験開始時間")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 開始能力() As System.Nullable(Of Double)
            Get
                Return Me.開始能力Field
            End Get
            Set
                If (Me.開始能力Field.Equals(value) <> true) Then
                    Me.開始能力Field = value
                    Me.RaisePropertyChanged("開始能力")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 開始能力区分() As String
            Get
                Return Me.開始能力区分Field
            End Get
            Set
                ' 開始能力区分 is stored apart from 開始能力. Changing either raises PropertyChanged only
                ' under its own name.
                If (Object.ReferenceEquals(Me.開始能力区分Field, value) <> true) Then
                    Me.開始能力区分Field = value
                    Me.RaisePropertyChanged("開始能力区分")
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
                ' 集計単位2 follows the same reference-comparison rule as 集計単位1. Neither setter reads
                ' or clears the other.
                If (Object.ReferenceEquals(Me.集計単位2Field, value) <> true) Then
                    Me.集計単位2Field = value
                    Me.RaisePropertyChanged("集計単位2")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property 項目数() As System.Nullable(Of Integer)
            Get
                Return Me.項目数Field
            End Get
            Set
                ' 項目数 may be Nothing while 反応項目数 holds a number, or the reverse. Code combining
                ' them must check HasValue on each before arithmetic, since adding a Nothing
                ' operand yields Nothing.
                If (Me.項目数Field.Equals(value) <> true) Then
                    Me.項目数Field = value
                    Me.RaisePropertyChanged("項目数")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers run synchronously inside each setter, on whichever thread assigns the property.
        ''' A binding therefore receives the event on that same thread.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Property names are passed as string literals. Renaming a property without editing its
        ''' literal leaves bindings listening for the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters on unbound instances
            ' only store the value.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
