Imports System.IO

' Subjects and products: the installed subjects (Subjects.ini), the subject, product and category
' masters (the package's SetupSettings.ini, the file ValraDex installs from, left in the program
' folder), the local activation records (Act.ini) and the install log (InstallLog.ini).

''' <summary>One installed (or cloud/custom) subject and the data bound to it.</summary>
Public Class 科目

    ''' <summary>
    ''' The clear count comes from the point summary that was loaded at login, and only while a user
    ''' is logged in and the summary has an entry for this subject. Within that entry, the row whose
    ''' user ID matches the current user supplies the count. When no row matches, the
    ''' null-conditional yields Nothing and the If turns it into 0. In the other cases クリア keeps its
    ''' default of 0.
    ''' </summary>
    Public Sub New(ByVal 科目ID As String)
        Me.科目ID = 科目ID
        ' The user's clears of the subject so far: the point summary the premium login loaded (psApp.初期設定Async_ログイン).
        If psApp.利用者 IsNot Nothing AndAlso psApp.ポイントサマリー科目c.ContainsKey(科目ID) Then
            クリア = If(psApp.ポイントサマリー科目c(科目ID).FirstOrDefault(Function(x) x.利用者ID = psApp.利用者.利用者ID)?.クリア, 0)
        End If
    End Sub

    Public Property 科目ID As String
    Public Property クラウド As Boolean
    Public Property Version As String
    Public Property 利用期限有効 As Boolean
    Public Property 利用期限 As Date?
    Public Property クラウド_インターネット未接続 As Boolean
    Public Property 指導書が搭載されている As Boolean
    Public Property アイテムc As DalrorioCloudService.アイテム()
    Public Property 共有問題c As DalrorioCloudService.共有問題()
    Public Property クリア As Integer

    Public ReadOnly Property 科目マスター As 科目マスター
        Get
            Return Dalrorio.科目マスターc.FindBy科目ID(科目ID)
        End Get
    End Property

    ''' <summary>The subject whose teacher's guide this subject carries (a guide subject teaches 指導する科目ID).</summary>
    Public ReadOnly Property 搭載されている指導書の科目ID As String
        Get
            ' Picks the first master that is a teacher's guide and whose 指導する科目ID equals this
            ' subject's ID. The result is an empty string, not Nothing, when no such guide exists.
            Dim k = Dalrorio.科目マスターc.OfType(Of 科目マスター).Where(Function(x) x.指導書である AndAlso x.指導する科目ID = 科目ID).FirstOrDefault
            Return If(k Is Nothing, "", k.科目ID)
        End Get
    End Property

    ''' <summary>CAL subjects are usable when their source CAT subject is installed.</summary>
    Public ReadOnly Property CAL利用可能 As Boolean
        Get
            Dim m = 科目マスター
            ' All three must hold: a master exists, it is flagged CAL, and the CAT subject it
            ' names in 参照元のCAT is present in the installed list 科目c. A CAL master whose source is
            ' not installed gives False.
            Return m IsNot Nothing AndAlso m.CAL AndAlso Dalrorio.科目c.FindBy科目ID(m.参照元のCAT) IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property プレミアムシステム有効 As Boolean
        Get
            Return psApp.プレミアムシステム有効
        End Get
    End Property

    Private m_QuestionData As DalrorioCloudService.QuestionData
    Public Property DalrorioCloudQuestionData As DalrorioCloudService.QuestionData
        Get
            ' The instance returned here has already had its missing array tables replaced by the
            ' setter, so readers can enumerate them without checking for Nothing.
            Return m_QuestionData
        End Get
        Set(value As DalrorioCloudService.QuestionData)
            ' A table the file leaves out (read back as Nothing) is an empty one, as the models read it.
            For Each p In If(value Is Nothing, {}, GetType(DalrorioCloudService.QuestionData).GetProperties.Where(Function(x) x.PropertyType.IsArray AndAlso x.GetValue(value) Is Nothing))
                ' Reflection visits every array-typed property of QuestionData that is Nothing and
                ' gives it a zero-length array of its element type. For example, a file without 問題
                ' ends up with an empty 問題 array. A Nothing value skips the loop entirely and is
                ' stored as is.
                p.SetValue(value, Array.CreateInstance(p.PropertyType.GetElementType, 0))
            Next
            m_QuestionData = value
            ' Only these three caches are dropped, so they rebuild from the new data on their next
            ' access. The other lazily built collections keep the instances they already had.
            m_問題ALLc = Nothing
            m_学習分野c = Nothing
            m_評価スキルc = Nothing
        End Set
    End Property

    ''' <summary>Saves the question data as QuestionData\&lt;科目ID&gt;.QuestionData.xml (the file 科目バインド reads).</summary>
    Public Sub DalrorioCloudQuestionDataシリアル化()
        ' Writes to the QuestionData folder under the name <科目ID>.QuestionData.xml and replaces
        ' any earlier file of that name.
        DataContractシリアル化(Of DalrorioCloudService.QuestionData)(DalrorioCloudQuestionData, GetPath(DalrorioPath.QuestionData) & "\" & 科目ID & ".QuestionData.xml")
    End Sub

    Public ReadOnly Property SubjectSyncTime As Date?
        Get
            Dim filePath As String = GetPath(DalrorioPath.SyncTime) & "\" & 科目ID & ".SyncTime.xml"
            ' A missing sync file gives Nothing rather than an error, and so does
            ' SubjectSyncTimeLocal below.
            If File.Exists(filePath) Then Return DataContract非シリアル化(Of Date?)(filePath)
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property SubjectSyncTimeLocal As Date?
        Get
            If SubjectSyncTime Is Nothing Then Return Nothing
            ' The stored date goes through a string and is parsed back, then converted to local
            ' time. No stored sync time gives Nothing.
            Return Date.Parse(CType(SubjectSyncTime.Value, String)).ToLocalTime
        End Get
    End Property

    Public ReadOnly Property SubjectVersion As String
        Get
            ' The version text is derived from the local sync time. When no sync file exists, that
            ' argument is Nothing.
            Return 日付をバージョンに変換(SubjectSyncTimeLocal).ToString
        End Get
    End Property

    Private m_SubjectSettings As SubjectSettings
    Public ReadOnly Property SubjectSettings As SubjectSettings
        Get
            ' Settings are loaded once per subject object. Later changes to the file on disk are
            ' not re-read; changes made through this instance are written back with 更新.
            If m_SubjectSettings Is Nothing Then m_SubjectSettings = SubjectSettings.Load(科目ID)
            Return m_SubjectSettings
        End Get
    End Property

    Private m_問題ALLc As 問題ALLc
    Public ReadOnly Property 問題ALLc As 問題ALLc
        Get
            ' Built on first access from this subject. The QuestionData setter resets it, so it
            ' reflects the data that is current at that time.
            If m_問題ALLc Is Nothing Then m_問題ALLc = New 問題ALLc(Me)
            Return m_問題ALLc
        End Get
    End Property

    Private m_問題c As 問題c
    ''' <summary>The questions of the current study run (built by 学習.学習開始).</summary>
    Public Property 問題c As 問題c
        Get
            ' Unlike the other collections, this one has a setter, so a study run can replace it.
            ' Reading it before any run creates an empty run for this subject.
            If m_問題c Is Nothing Then m_問題c = New 問題c(Me)
            Return m_問題c
        End Get
        Set(value As 問題c)
            m_問題c = value
        End Set
    End Property

    Public ReadOnly Property 問題数 As Integer
        Get
            ' Returns 0 when no question data is loaded or its 問題 table is Nothing. Otherwise it
            ' counts 問題ALLc. Data assigned through the setter always has the table filled.
            Return If(DalrorioCloudQuestionData?.問題 Is Nothing, 0, 問題ALLc.Count)
        End Get
    End Property

    Private m_学習分野c As 学習分野c
    Public ReadOnly Property 学習分野c As 学習分野c
        Get
            If m_学習分野c Is Nothing Then m_学習分野c = New 学習分野c
            Return m_学習分野c
        End Get
    End Property

    Private m_評価スキルc As 評価スキルc
    Public ReadOnly Property 評価スキルc As 評価スキルc
        Get
            If m_評価スキルc Is Nothing Then m_評価スキルc = New 評価スキルc(Me)
            Return m_評価スキルc
        End Get
    End Property

    Private m_習熟度c As 習熟度c
    Public ReadOnly Property 習熟度c As 習熟度c
        Get
            If m_習熟度c Is Nothing Then m_習熟度c = New 習熟度c(Me)
            Return m_習熟度c
        End Get
    End Property

    Private m_ふせんc As ふせんc
    Public ReadOnly Property ふせんc As ふせんc
        Get
            If m_ふせんc Is Nothing Then m_ふせんc = New ふせんc(Me)
            Return m_ふせんc
        End Get
    End Property

    Private m_コメントc As コメントc
    Public ReadOnly Property コメントc As コメントc
        Get
            If m_コメントc Is Nothing Then m_コメントc = New コメントc(Me)
            Return m_コメントc
        End Get
    End Property

    Private m_LearningResults As LearningResults
    Public ReadOnly Property LearningResults As LearningResults
        Get
            If m_LearningResults Is Nothing Then m_LearningResults = New LearningResults(Me)
            Return m_LearningResults
        End Get
    End Property

    Private m_LearningRecord As LearningRecord
    Public ReadOnly Property LearningRecord As LearningRecord
        Get
            If m_LearningRecord Is Nothing Then m_LearningRecord = New LearningRecord(Me)
            Return m_LearningRecord
        End Get
    End Property

    Private m_学習 As 学習
    Public ReadOnly Property 学習 As 学習
        Get
            If m_学習 Is Nothing Then m_学習 = New 学習(Me)
            Return m_学習
        End Get
    End Property

    ''' <summary>Mastery of the subject for the premium summaries: A, B, C and the clears.</summary>
    Public ReadOnly Property ポイントサマリー情報_Horizontal As String
        Get
            With 問題ALLc.習熟度構成
                Return "A：" & .習熟度A & "　B：" & .習熟度B & "　C：" & .習熟度C & "　クリア：" & クリア
            End With
        End Get
    End Property

    Public ReadOnly Property ポイントサマリー情報_Vertical As String
        Get
            ' Each full-width space becomes a line break, which turns the horizontal text into
            ' four lines. This relies on the horizontal text using full-width spaces only as
            ' separators.
            Return ポイントサマリー情報_Horizontal.Replace("　", vbCrLf)
        End Get
    End Property

End Class

''' <summary>Per-subject settings of the user (the study mode chosen last), kept in the subject's AdminData folder.</summary>
<Runtime.Serialization.DataContract>
Public Class SubjectSettings
    ''' <summary>
    ''' Only members marked DataMember are written to the file. m_Path is not saved and is set again
    ''' on every Load.
    ''' </summary>
    <Runtime.Serialization.DataMember> Public Property StudyMode As String = ""
    Private m_Path As String

    Public Shared Function Load(ByVal 科目ID As String) As SubjectSettings
        ' The file sits in the subject's AdminSubjectData folder. Its name comes from the local
        ' file naming for the SubjectSettings data type.
        Dim p = GetPath(DalrorioPath.AdminSubjectData, 科目ID) & "\" & psApp.GetLocalFileName(科目ID, psDataType.SubjectSettings)
        ' A missing file gives fresh defaults, with StudyMode as an empty string. The path is
        ' still remembered, so the first 更新 creates the file.
        Dim s = If(File.Exists(p), DataContract非シリアル化(Of SubjectSettings)(p), New SubjectSettings)
        s.m_Path = p
        Return s
    End Function

    Public Sub 更新()
        ' Writes to the path remembered by Load. An instance created with New rather than Load has
        ' no path, so it should be obtained through Load.
        DataContractシリアル化(Of SubjectSettings)(Me, m_Path)
    End Sub
End Class

''' <summary>The subjects: those installed (Subjects.ini) plus the cloud/custom ones added while binding.</summary>
Public Class 科目c
    Inherits List(Of 科目)

    Private m_Current科目ID As String

    ''' <summary>Reads Subjects.ini (DataSetSubjects XML without schema) from the program folder.</summary>
    Public Sub バインド()
        ' Rebinding discards every entry, including cloud or custom subjects that Add appended
        ' earlier. It also creates new 科目 objects, so cached data held by old instances is lost.
        Me.Clear()
        Dim filePath As String = GetPath(DalrorioPath.ProductFolder) & "\Subjects.ini"
        Dim d As New DataSetSubjects
        ' Without Subjects.ini nothing is read. The schema is ignored, so the typed dataset's own
        ' table definition is what gets filled.
        If File.Exists(filePath) Then d.ReadXml(filePath, XmlReadMode.IgnoreSchema)
        For Each r As DataRow In d.Tables("科目tbl").Rows
            ' A duplicated subject ID in the file keeps only its first row.
            If FindBy科目ID(r("科目ID")) IsNot Nothing Then Continue For
            Dim k As New 科目(r("科目ID"))
            k.Version = DBNullToNothing(r("Version"))
            ' DBNull becomes Nothing, and Nothing becomes False here. The same applies to クラウド
            ' below.
            k.利用期限有効 = NothingToAnyValue(Of Boolean)(DBNullToNothing(r("利用期限有効")), False)
            k.利用期限 = DBNullToNothing(r("利用期限"))
            k.クラウド = NothingToAnyValue(Of Boolean)(DBNullToNothing(r("クラウド")), False)
            MyBase.Add(k)
        Next
    End Sub

    ''' <summary>
    ''' Unlike バインド, this does not check for duplicates, so callers should test FindBy科目ID first if
    ''' a second entry must be avoided.
    ''' </summary>
    Public Overloads Function Add(ByVal 科目ID As String) As 科目
        Dim k As New 科目(科目ID)
        MyBase.Add(k)
        Return k
    End Function

    Public Function FindBy科目ID(ByVal 科目ID As String) As 科目
        ' Returns the first match, or Nothing when the ID is absent.
        Return Me.FirstOrDefault(Function(x) x.科目ID = 科目ID)
    End Function

    Public Sub SetCurrent(ByVal 科目ID As String)
        m_Current科目ID = 科目ID
    End Sub

    Public ReadOnly Property CurrentObject As 科目
        Get
            ' Only the ID is stored. The subject is looked up on every read, so after a rebind
            ' this returns the new instance, or Nothing if the subject is gone.
            Return If(m_Current科目ID Is Nothing, Nothing, FindBy科目ID(m_Current科目ID))
        End Get
    End Property

    Public ReadOnly Property 科目ID_CAL As String()
        Get
            ' Installed subjects without a master are left out because they cannot be tested for
            ' CAL.
            Return Me.Where(Function(x) x.科目マスター IsNot Nothing AndAlso x.科目マスター.CAL).Select(Function(x) x.科目ID).ToArray
        End Get
    End Property

    Public ReadOnly Property 科目ID_クラウドを除く As String()
        Get
            Return Me.Where(Function(x) Not x.クラウド).Select(Function(x) x.科目ID).ToArray
        End Get
    End Property

    Public ReadOnly Property 文字列表現 As String
        Get
            Return String.Join(",", Me.Select(Function(x) x.科目ID))
        End Get
    End Property

End Class

''' <summary>
''' Master data of one subject (SetupSettings.ini table 科目マスター, or built in code for custom
''' subjects). Its status comes from what is installed and activated on this PC.
''' </summary>
Public Class 科目マスター

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Used for subjects built in code rather than read from the file. All other flags keep their
    ''' defaults: False, 0 or Nothing.
    ''' </summary>
    Public Sub New(ByVal 科目ID As String, ByVal ダミーを表示する As Boolean)
        Me.科目ID = 科目ID
        Me.ダミーを表示する = ダミーを表示する
    End Sub

    Public Property 科目ID As String
    Public Property 科目名 As String
    Public Property 科目略称 As String
    Public Property 試験 As Boolean
    Public Property 試験時間_分 As Integer
    Public Property 標準学習時間_分 As Integer
    Public Property CAL As Boolean
    Public Property CAT As Boolean
    Public Property CAL_Office区分 As String
    Public Property 参照元のCAT As String
    Public Property 共有科目 As Boolean
    Public Property 問題募集科目 As Boolean
    Public Property 判定機能拡張 As Boolean
    Public Property 完成例を使用する As Boolean
    Public Property カスタム科目 As Boolean
    Public Property プレミアムシステム専用 As Boolean
    Public Property ライセンス認証不要 As Boolean
    Public Property ダミーを表示する As Boolean
    Public Property バージョンアップステータス As String
    Public Property シリーズ区分 As シリーズ区分
    Public Property WindowsVersion As WindowsVersion
    Public Property OfficeVersion As OfficeVersion
    Public Property 指導書である As Boolean
    Public Property 指導する科目ID As String

    ''' <summary>
    ''' These backing fields are read only when no category contains this subject. While a category
    ''' does, setting them changes nothing that the getters return.
    ''' </summary>
    Private m_WindowsOrOffice, m_Word, m_Excel, m_PowerPoint, m_Access As Boolean
    ''' <summary>While a category holds this subject, the category's flags win (as in ValraDex).</summary>
    Public Property WindowsOrOffice As Boolean
        Get
            Return If(科目カテゴリ IsNot Nothing, 科目カテゴリ.WindowsOrOffice, m_WindowsOrOffice)
        End Get
        Set(value As Boolean)
            m_WindowsOrOffice = value
        End Set
    End Property
    Public Property Word As Boolean
        Get
            Return If(科目カテゴリ IsNot Nothing, 科目カテゴリ.Word, m_Word)
        End Get
        Set(value As Boolean)
            m_Word = value
        End Set
    End Property
    Public Property Excel As Boolean
        Get
            Return If(科目カテゴリ IsNot Nothing, 科目カテゴリ.Excel, m_Excel)
        End Get
        Set(value As Boolean)
            m_Excel = value
        End Set
    End Property
    Public Property PowerPoint As Boolean
        Get
            Return If(科目カテゴリ IsNot Nothing, 科目カテゴリ.PowerPoint, m_PowerPoint)
        End Get
        Set(value As Boolean)
            m_PowerPoint = value
        End Set
    End Property
    Public Property Access As Boolean
        Get
            Return If(科目カテゴリ IsNot Nothing, 科目カテゴリ.Access, m_Access)
        End Get
        Set(value As Boolean)
            m_Access = value
        End Set
    End Property

    Public ReadOnly Property 科目カテゴリ As 科目カテゴリ
        Get
            ' The lookup happens on every access: the first category whose ID array contains this
            ' subject's ID.
            Return Dalrorio.科目カテゴリc.FindBy科目ID(科目ID)
        End Get
    End Property

    ''' <summary>The back reference to the installed subject (Nothing when not installed).</summary>
    Public ReadOnly Property 科目 As 科目
        Get
            ' Returns Nothing for a master whose subject is not in the installed list. 科目ステータス区分
            ' relies on this.
            Return Dalrorio.科目c.FindBy科目ID(科目ID)
        End Get
    End Property

    ''' <summary>Activated here: in Act.ini, in ActivatedSubjects.ini, or needing no activation.</summary>
    Public ReadOnly Property 認証済 As Boolean
        Get
            ' Checks run in this order and stop at the first True: a subject exempt from
            ' activation, the ID list of activated subjects, then a local activation record.
            Return ライセンス認証不要 OrElse Dalrorio.認証済科目.Contains(科目ID) OrElse
                Dalrorio.認証c.FindBySubjectID(科目ID) IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' 認証済 / インストール済 for an installed subject (activated or not); a subject not installed
    ''' is shown as a dummy when its master says so, else hidden.
    ''' </summary>
    Public ReadOnly Property 科目ステータス区分 As 科目ステータス区分
        Get
            If 科目 IsNot Nothing Then
                ' Being installed is tested first, so a dummy flag has no effect on an installed
                ' subject.
                Return If(認証済, 科目ステータス区分.認証済, 科目ステータス区分.インストール済)
            End If
            Return If(ダミーを表示する, 科目ステータス区分.ダミー科目, 科目ステータス区分.非表示科目)
        End Get
    End Property

    Public ReadOnly Property 指導する科目が認証済である As Boolean
        Get
            Dim k = Dalrorio.科目マスターc.FindBy科目ID(指導する科目ID)
            ' The guided subject must have a master, be installed and be activated. Any missing
            ' step gives False.
            Return k IsNot Nothing AndAlso k.科目 IsNot Nothing AndAlso k.認証済
        End Get
    End Property

    Public ReadOnly Property WindowsVersionCompatibility As Boolean
        Get
            ' Requires exact equality with the PC's Windows version. A newer Windows also counts
            ' as unsuitable.
            Return Dalrorio.ClientPC.WindowsVersion = WindowsVersion
        End Get
    End Property

    Public ReadOnly Property OfficeInstallCompatibility As Boolean
        Get
            With Dalrorio.ClientPC
                ' Fails as soon as any application the subject needs is absent from the PC. For
                ' example, a subject needing Word and Excel on a PC with only Word gives False.
                ' Applications the subject does not need are ignored.
                Return Not ((Word AndAlso Not .Word) OrElse (Excel AndAlso Not .Excel) OrElse
                            (PowerPoint AndAlso Not .PowerPoint) OrElse (Access AndAlso Not .Access))
            End With
        End Get
    End Property

    Public ReadOnly Property OfficeVersionCompatibility As Boolean
        Get
            With Dalrorio.ClientPC
                ' Each needed application must report exactly the subject's Office version. For
                ' example, Excel on a different version than OfficeVersion makes the whole check
                ' False even when Word matches.
                Return Not ((Word AndAlso .WordVersion <> OfficeVersion) OrElse (Excel AndAlso .ExcelVersion <> OfficeVersion) OrElse
                            (PowerPoint AndAlso .PowerPointVersion <> OfficeVersion) OrElse (Access AndAlso .AccessVersion <> OfficeVersion))
            End With
        End Get
    End Property

    Public ReadOnly Property 動作環境適合区分 As 動作環境適合区分
        Get
            ' A Windows or Office subject is judged only by the Windows version. The Office checks
            ' below are then skipped.
            If WindowsOrOffice Then
                Return If(WindowsVersionCompatibility, 動作環境適合区分.適合, 動作環境適合区分.WindowsVersion不適合)
            End If
            ' Installation is tested before version, so a PC missing a needed application reports
            ' Office未インストール, not a version mismatch.
            If Not OfficeInstallCompatibility Then Return 動作環境適合区分.Office未インストール
            Return If(OfficeVersionCompatibility, 動作環境適合区分.適合, 動作環境適合区分.OfficeVersion不適合)
        End Get
    End Property

End Class

''' <summary>The subject master, read from SetupSettings.ini in the program folder.</summary>
Public Class 科目マスターc
    Inherits List(Of 科目マスター)

    Private m_Current科目ID As String

    ''' <summary>Path of the package settings file that carries the product, subject and category masters.</summary>
    Public Shared ReadOnly Property SetupSettingsPath As String
        Get
            ' Used by all three master readers: products, subjects and categories.
            Return GetPath(DalrorioPath.ProductFolder) & "\SetupSettings.ini"
        End Get
    End Property

    ''' <summary>Reads SetupSettings.ini's table. Columns are matched to properties by name.</summary>
    Public Shared Function SetupSettingsTable(ByVal テーブル名 As String) As DataTable
        Dim ds As New DataSet
        ' With no file, the DataSet stays empty and the table lookup returns Nothing, which every
        ' caller tests for.
        If File.Exists(SetupSettingsPath) Then ds.ReadXml(SetupSettingsPath)
        ' When the schema is inferred from the XML, columns read as strings, which is why
        ' 列をプロパティに設定 converts every value.
        Return ds.Tables(テーブル名)
    End Function

    Friend Shared Sub 列をプロパティに設定(ByVal r As DataRow, ByVal obj As Object)
        For Each c As DataColumn In r.Table.Columns
            ' Columns are paired with public properties of the same name. A column without a
            ' matching writable property, or a DBNull cell, is skipped and leaves the property at
            ' its default.
            Dim p = obj.GetType.GetProperty(c.ColumnName)
            If p Is Nothing OrElse Not p.CanWrite OrElse IsDBNull(r(c)) Then Continue For
            ' Unwrapping Nullable lets a column fill a Date? or other nullable property with its
            ' underlying type.
            Dim t = If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType)
            Dim v As Object = r(c)
            If t.IsEnum Then
                ' Enum values may be written as a number, such as "2", or as a member name.
                v = If(IsNumeric(v), [Enum].ToObject(t, CInt(v)), [Enum].Parse(t, v.ToString))
            Else
                ' A numeric Boolean maps 0 to False and any other number to True, for example "1"
                ' to True. Text such as "True" and numbers for Integer properties go through
                ' Convert.ChangeType. Array properties cannot be filled this way, so callers
                ' remove such columns first.
                v = Convert.ChangeType(If(t Is GetType(Boolean) AndAlso IsNumeric(v), CInt(v) <> 0, v), t)
            End If
            p.SetValue(obj, v, Nothing)
        Next
    End Sub

    Public Sub バインド()
        Me.Clear()
        Dim t = SetupSettingsTable("科目マスター")
        ' A missing file or table leaves the master empty.
        If t Is Nothing Then Exit Sub
        For Each r As DataRow In t.Rows
            Dim k As New 科目マスター
            列をプロパティに設定(r, k)
            MyBase.Add(k)
        Next
    End Sub

    Public Overloads Sub Add(ByVal 科目マスター As 科目マスター)
        MyBase.Add(科目マスター)
    End Sub

    Public Function FindBy科目ID(ByVal 科目ID As String) As 科目マスター
        ' Returns the first master with the ID, or Nothing.
        Return Me.FirstOrDefault(Function(x) x.科目ID = 科目ID)
    End Function

    Public Function FindBy科目ID(ByVal 科目ID() As String) As 科目マスター()
        ' Unknown IDs are dropped. The remaining masters keep the order of the IDs given.
        Return 科目ID.Select(Function(x) FindBy科目ID(x)).Where(Function(x) x IsNot Nothing).ToArray
    End Function

    Public Sub SetCurrent(ByVal 科目ID As String)
        m_Current科目ID = 科目ID
    End Sub

    Public ReadOnly Property CurrentObject As 科目マスター
        Get
            Return If(m_Current科目ID Is Nothing, Nothing, FindBy科目ID(m_Current科目ID))
        End Get
    End Property

    ''' <summary>The installed subjects still waiting for activation.</summary>
    Public ReadOnly Property 未認証済科目数 As Integer
        Get
            ' Counts subjects that are installed but not activated. Hidden, dummy and activated
            ' subjects are not counted.
            Return Me.Where(Function(x) x.科目ステータス区分 = 科目ステータス区分.インストール済).Count
        End Get
    End Property

    ''' <summary>The subject's number: its position in the master, two digits (used to build 学習分野 IDs).</summary>
    Public Function Get科目マスターUniqueKey(ByVal 科目ID As String) As String
        ' The position is 1-based with two digits, so the third master gives "03". An ID not in
        ' the master gives FindIndex −1 and so "00". Reordering the master changes these keys.
        Return (Me.FindIndex(Function(x) x.科目ID = 科目ID) + 1).ToString("00")
    End Function

End Class

''' <summary>A group of variants of one subject (SetupSettings.ini table 科目カテゴリ).</summary>
Public Class 科目カテゴリ
    Public Property 科目カテゴリ区分 As 科目カテゴリ区分
    Public Property 科目ID As String() = {}
    Public Property WindowsOrOffice As Boolean
    Public Property Word As Boolean
    Public Property Excel As Boolean
    Public Property PowerPoint As Boolean
    Public Property Access As Boolean

    Public ReadOnly Property 科目カテゴリ名 As String
        Get
            ' The enum member's name. A value with no defined member gives its number as text.
            Return 科目カテゴリ区分.ToString
        End Get
    End Property
End Class

Public Class 科目カテゴリc
    Inherits List(Of 科目カテゴリ)

    Public Sub New()
        Dim t = 科目マスターc.SetupSettingsTable("科目カテゴリ")
        If t Is Nothing Then Exit Sub
        ' The comma-separated ID lists are captured per row before the column is removed. For
        ' example, "S1,S2" becomes {"S1","S2"}. Index i below matches the same row.
        Dim 科目ID = t.Rows.Cast(Of DataRow).Select(Function(r) r("科目ID").ToString.Split(","c)).ToList
        ' The string column cannot be converted to the String() property, so it must go before the
        ' generic copy.
        t.Columns.Remove("科目ID")
        For i = 0 To t.Rows.Count - 1
            Dim k As New 科目カテゴリ With {.科目ID = 科目ID(i)}
            科目マスターc.列をプロパティに設定(t.Rows(i), k)
            Add(k)
        Next
    End Sub

    Public Function FindBy科目カテゴリ区分(ByVal 科目カテゴリ区分 As Integer) As 科目カテゴリ
        Return Me.FirstOrDefault(Function(x) x.科目カテゴリ区分 = 科目カテゴリ区分)
    End Function

    Public Function FindBy科目ID(ByVal 科目ID As String) As 科目カテゴリ
        ' A subject listed in more than one category is matched to the first one.
        Return Me.FirstOrDefault(Function(x) x.科目ID.Contains(科目ID))
    End Function
End Class

Public Class 製品マスター
    Public Property 製品ID As Integer
    Public Property 製品名 As String
    Public Property 製品略称 As String
    Public Property Filename As String
    Public Property 科目ID As String() = {}

    Public ReadOnly Property 科目文字列 As String
        Get
            Return String.Join(",", 科目ID)
        End Get
    End Property
End Class

''' <summary>The products (SetupSettings.ini table 製品マスター).</summary>
Public Class 製品マスターc
    Inherits List(Of 製品マスター)

    Public Sub New()
        Dim t = 科目マスターc.SetupSettingsTable("製品マスター")
        If t Is Nothing Then Exit Sub
        ' Without a 科目ID column, each product gets an empty ID array, so the row indexes still
        ' line up with the list.
        Dim 科目ID = t.Rows.Cast(Of DataRow).Select(Function(r) If(t.Columns.Contains("科目ID"), r("科目ID").ToString.Split(","c), {})).ToList
        If t.Columns.Contains("科目ID") Then t.Columns.Remove("科目ID")
        For i = 0 To t.Rows.Count - 1
            Dim k As New 製品マスター With {.科目ID = 科目ID(i)}
            科目マスターc.列をプロパティに設定(t.Rows(i), k)
            Add(k)
        Next
    End Sub

    Public Function FindBy製品ID(ByVal 製品ID As Integer) As 製品マスター
        Return Me.FirstOrDefault(Function(x) x.製品ID = 製品ID)
    End Function
End Class

Public Class 販売先マスター
    Public Property 販売先ID As Integer
    Public Property 販売先名 As String
End Class

''' <summary>One local activation record of Act.ini.</summary>
Public Class ローカル認証
    Public Property SubjectID As String
    Public Property シリアルNO As String
    Public Property ActivateDate As Date?
End Class

''' <summary>The activation records of this PC (Act.ini, encrypted; decrypted into a temporary copy to read).</summary>
Public Class 認証c
    Inherits List(Of ローカル認証)

    Public Sub New()
        Dim Fname As String = GetPath(DalrorioPath.ProductFolder) & "\Act.ini"
        ' No Act.ini leaves the list empty, so only the other activation sources count.
        If Not File.Exists(Fname) Then Exit Sub
        ' GetTempFileName creates an empty file, which the decryption then fills. It is deleted in
        ' Finally even when decryption or reading throws.
        Dim tmp As String = Path.GetTempFileName
        Try
            ファイル復号化(Fname, GetPath(DalrorioPath.Encrypt_PW), tmp)
            Dim d As New DataSetAct
            d.ReadXml(tmp, XmlReadMode.IgnoreSchema)
            For Each r As DataRow In d.Tables(0).Rows
                ' SubjectID is taken directly. The serial number and date may be DBNull and become
                ' Nothing.
                Add(New ローカル認証 With {.SubjectID = r("SubjectID"), .シリアルNO = DBNullToNothing(r("SerialNO")), .ActivateDate = DBNullToNothing(r("ActivateDate"))})
            Next
        Finally
            If File.Exists(tmp) Then File.Delete(tmp)
        End Try
    End Sub

    Public Function FindBySubjectID(ByVal SubjectID As String) As ローカル認証
        ' Returns the first record for the subject, or Nothing, which 認証済 treats as not activated.
        Return Me.FirstOrDefault(Function(x) x.SubjectID = SubjectID)
    End Function
End Class

''' <summary>The install log (InstallLog.ini: the product IDs installed on this PC).</summary>
Public Class インストール履歴c
    Inherits List(Of 製品マスター)

    Public Sub New()
        For Each 製品ID In Dalrorio.インストール済製品ID
            ' The entries follow the order of the installed product IDs. An ID missing from the
            ' product master adds a Nothing entry.
            Add(Dalrorio.製品マスターc.FindBy製品ID(製品ID))
        Next
    End Sub
End Class
