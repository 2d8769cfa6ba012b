' Acts as the program-wide static hub: every member is Shared and holds settings, lazily created
' managers and collections, path resolution, registry access, and a few drawing and formatting
' helpers. Settings come from three places: values under the product's registry keys through
' GetRegistry and SetRegistry, marker files in the product folder that are rechecked on every
' read, and the premium-system objects on psApp. GetPath sits under almost everything, resolving
' folders from the startup location and creating many of them on demand. Subject data flows
' through 科目バインド, which binds 科目c, merges local question data with cloud and custom subjects and
' rebuilds each combined question list. 科目初期設定 then picks the current subject that the delegating
' properties read.
Imports Ionic.Zip
Imports IxleTia.psService
Imports System.IO
Imports IxleTia.DalrorioCloudService
Imports System.Management
Imports System.Globalization
Imports System.Threading
Imports IxleTia.CommonCode
Imports Microsoft.Win32

Public Class Dalrorio

#Region " WCF接続区分 "

    ''' <summary>
    ''' When the staff override switch is stored in the registry, the stored override value wins
    ''' over the in-memory one. The setter only changes the in-memory field, so while the override
    ''' is on, a set has no visible effect until the switch is cleared.
    ''' </summary>
    Public Shared Property WCF接続区分 As WCF接続区分
        Get
            If WCF接続区分を指定する Then
                Return WCF接続区分指定値
            Else
                Return m_WCF接続区分
            End If
        End Get
        Set(ByVal value As WCF接続区分)
            m_WCF接続区分 = value
        End Set
    End Property
    ''' <summary>
    ''' In-memory connection kind, defaulting to https. Its name is also the fallback text when no
    ''' override value is stored.
    ''' </summary>
    Private Shared m_WCF接続区分 As WCF接続区分 = WCF接続区分.https

#End Region
#Region " サブデータバインド読み込み中 "

    Public Shared Property サブデータバインド読み込み中 As Boolean = False

#End Region
#Region " スタッフ専用 "

    ''' <summary>
    ''' Compile-time switch: when True, スタッフ専用 and 研究開発有効 both return False regardless of the
    ''' registry and marker files.
    ''' </summary>
    Public Shared ReadOnly Property スタッフ専用_研究開発_強制的に無効にする As Boolean = False

    Public Shared Property クリアバーを星で表示する As Boolean = True

    ''' <summary>
    ''' Staff-only override switch read by WCF接続区分. It is stored under the staff subkey of
    ''' CurrentUser, so it applies per Windows user.
    ''' </summary>
    Public Shared Property WCF接続区分を指定する As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "WCF接続区分を指定する", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "WCF接続区分を指定する", value)
        End Set
    End Property

    Public Shared Property WCF接続区分指定値 As WCF接続区分
        Get
            ' The enum is stored by name. With nothing stored, the current in-memory kind's name
            ' is the default, so the result matches the in-memory value until an override is
            ' written.
            Dim str As String = GetRegistry(サブキー区分.CurrentUser_Staff, "WCF接続区分指定値", m_WCF接続区分.ToString)
            Return 列挙体を取得(Of WCF接続区分)(str)
        End Get
        Set(ByVal value As WCF接続区分)
            SetRegistry(サブキー区分.CurrentUser_Staff, "WCF接続区分指定値", value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Returns False when cancellation is prohibited or offline activation is configured. Past that
    ''' check every branch returns True; the fake-PC-name setting only decides whether the PC name
    ''' is read and matched first.
    ''' </summary>
    Public Shared ReadOnly Property ユーザーによる認証取消有効 As Boolean
        Get
            If ユーザーによる認証取消不可 OrElse オフライン認証 Then Return False
            If 疑似PC名有効 Then
                Dim PC名 As String = PC名を取得する()
                Select Case PC名
                    Case "FakePC1"
                        Return True
                    Case "FakePC2"
                        Return True
                    Case "FakePC3"
                        Return True
                    Case Else
                        Return True
                End Select
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Offline activation is signalled only by the presence of OfflineActSettings.ini in the
    ''' product folder; the file is not read here. Like the other marker-file properties in this
    ''' class, it is rechecked on each read, so adding or removing the file takes effect
    ''' immediately.
    ''' </summary>
    Private Shared ReadOnly Property オフライン認証 As Boolean
        Get
            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\OfflineActSettings.ini")
        End Get
    End Property

    ''' <summary>
    ''' A new list is built on each read. Keys are month counts (12, then 48) and values are the
    ''' display labels.
    ''' </summary>
    Public Shared ReadOnly Property PS利用権利用月数区分 As List(Of KeyValuePair(Of Integer, String))
        Get
            Dim l As New List(Of KeyValuePair(Of Integer, String))
            l.Add(New KeyValuePair(Of Integer, String)(12, "12カ月（1年）"))
            l.Add(New KeyValuePair(Of Integer, String)(48, "48カ月（4年）"))
            Return l
        End Get
    End Property

    ''' <summary>
    ''' Staff mode requires the Staff value under the staff subkey to equal a fixed string exactly,
    ''' and the compile-time switch above turns it off entirely. Many staff-only properties in this
    ''' class call this first, so each of those reads touches the registry.
    ''' </summary>
    Public Shared ReadOnly Property スタッフ専用 As Boolean
        Get
            If スタッフ専用_研究開発_強制的に無効にする Then Return False

            Dim Staff As String = GetRegistry(サブキー区分.CurrentUser_Staff, "Staff", "")
            If Staff = "STAFF_KEY_PLACEHOLDER" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' このプロパティがTrueである場合、
    ''' スタッフ専用かつ問題募集科目開発モードが問答無用でFalseとなります。
    ''' </summary>
    ''' <remarks>制作途中の機能をテスト前にリリースした際に即座に無効にできるようにするためのプロパティです。</remarks>
    Public Shared Property 問題募集科目開発モードを一時的に無効にする As Boolean

    ''' <summary>
    ''' The temporary switch is an in-memory flag checked before the registry, so it overrides a
    ''' stored True for the rest of the process.
    ''' </summary>
    Public Shared Property 問題募集科目開発モード As Boolean
        Get
            If 問題募集科目開発モードを一時的に無効にする Then Return False
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "問題募集科目開発モード", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "問題募集科目開発モード", value)
        End Set
    End Property

    Public Shared Property 共有科目開発モード As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "共有科目開発モード", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "共有科目開発モード", value)
        End Set
    End Property

    Public Shared Property 判定機能拡張_有効 As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "EnableJudgmentExtension", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "EnableJudgmentExtension", value)
        End Set
    End Property

    Public Shared Property 判定機能拡張_判定間隔_秒 As Integer
        Get
            ' Defaults to 2 seconds when nothing is stored.
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionIntervalSecond", 2)
        End Get
        Set(ByVal value As Integer)
            SetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionIntervalSecond", value)
        End Set
    End Property

    Public Shared Property 判定機能拡張_正解で次の問題へ移動しない As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionNotMoveNextQuestionWithCorrectAnswer", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionNotMoveNextQuestionWithCorrectAnswer", value)
        End Set
    End Property

    Public Shared Property 判定機能拡張_正解で次の問題へ移動するまでの時間_秒 As Integer
        Get
            ' Defaults to 0 seconds when nothing is stored.
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionTimeToMoveToNextQuestionWithCorrectAnswer", 0)
        End Get
        Set(ByVal value As Integer)
            SetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionTimeToMoveToNextQuestionWithCorrectAnswer", value)
        End Set
    End Property

    Public Shared Property 判定機能拡張_途中経過を表示 As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionShowProgress", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "JudgmentExtensionShowProgress", value)
        End Set
    End Property

    Private Shared m_試験を無効にする As Boolean

    Public Shared Property 試験を無効にする As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "DisableTestMode_Staff", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "DisableTestMode_Staff", value)
        End Set
    End Property

    Private Shared m_すべての科目をクラウドにする_スタッフ As Boolean = False

    ''' <summary>
    ''' Non-staff users always get False; for staff the private field decides.
    ''' </summary>
    Public Shared ReadOnly Property すべての科目をクラウドにする_スタッフ As Boolean
        Get
            If Not スタッフ専用 Then Return False
            Return Dalrorio.m_すべての科目をクラウドにする_スタッフ
        End Get
    End Property

    Public Shared Property StaffLoginType As StaffLoginType = StaffLoginType.Administrator

    Public Shared ReadOnly Property Staffs As Staff()
        Get
            ' The staff list is built on first read and cached, so later reads return the same
            ' array instance.
            If m_Staffs Is Nothing Then
                m_Staffs = {New Staff With {.StaffID = "yamada_t", .StaffPassword = "STAFF_PASSWORD_PLACEHOLDER_1", .StaffName = "山田　太郎", .Administrator = True},
                            New Staff With {.StaffID = "sato_h", .StaffPassword = "STAFF_PASSWORD_PLACEHOLDER_2", .StaffName = "佐藤　花子", .Administrator = True},
                            New Staff With {.StaffID = "demo", .StaffPassword = "DEMO_PASSWORD_PLACEHOLDER", .StaffName = "Demo", .Administrator = False}}
            End If
            Return m_Staffs
        End Get
    End Property
    Private Shared m_Staffs As Staff()

    ''' <summary>
    ''' Stored as the text "True" or "False". For staff, any stored text other than "False" reads as
    ''' True, while non-staff always read False. The setter writes "False" for non-staff, so a
    ''' non-staff write can only clear the setting.
    ''' </summary>
    Public Shared Property すべての科目を表示_スタッフ専用 As Boolean
        Get
            If Not スタッフ専用 Then Return False
            Dim 設定値 As String = GetRegistry(サブキー区分.CurrentUser_Staff, "DisplayAllSubjects", "False")
            If 設定値 = "False" Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            If スタッフ専用 Then
                If value Then
                    SetRegistry(サブキー区分.CurrentUser_Staff, "DisplayAllSubjects", "True")
                Else
                    SetRegistry(サブキー区分.CurrentUser_Staff, "DisplayAllSubjects", "False")
                End If
            Else
                SetRegistry(サブキー区分.CurrentUser_Staff, "DisplayAllSubjects", "False")
            End If
        End Set
    End Property

    Public Shared Property ナレロー二重起動チェックを無効にする As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "DisableDoubleStartupCheck", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "DisableDoubleStartupCheck", value)
        End Set
    End Property

    Public Shared Property 科目バージョンc As DalrorioCloudService.科目バージョン()

    Private Shared m_判定検査マネージャー As JudgmentInspectionManager

    Public Shared ReadOnly Property 判定検査マネージャー As JudgmentInspectionManager
        Get
            ' Throws unless the JudgmentInspectionValid.ini marker exists, so callers should check
            ' 判定検査有効 first. The manager itself is created once and reused.
            If Not 判定検査有効 Then Throw New Exception("判定検査マネージャーが不適切です")
            If m_判定検査マネージャー Is Nothing Then m_判定検査マネージャー = New JudgmentInspectionManager()
            Return m_判定検査マネージャー
        End Get
    End Property

    Public Shared ReadOnly Property 判定検査有効 As Boolean
        Get
            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\JudgmentInspectionValid.ini")
        End Get
    End Property

    Public Shared Property 実行速度測定有効 As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "DebugLogEnabled", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "DebugLogEnabled", value)
        End Set
    End Property

    ''' <summary>
    ''' (スタッフ専用)
    ''' </summary>
    Public Shared Property 実行速度測定出力先 As String
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "DebugLogTarget", "")
        End Get
        Set(ByVal value As String)
            SetRegistry(サブキー区分.CurrentUser_Staff, "DebugLogTarget", value)
        End Set
    End Property

    Public Shared Property 既定のフォルダの場所を指定する As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "既定のフォルダの場所を指定する", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "既定のフォルダの場所を指定する", value)
        End Set
    End Property

    ''' <summary>
    ''' Consulted by GetPath only while 既定のフォルダの場所を指定する is True. The stored text then replaces the
    ''' Documents folder as the base of the default folder.
    ''' </summary>
    Public Shared Property 既定のフォルダの場所 As String
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "既定のフォルダの場所", False)
        End Get
        Set(ByVal value As String)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "既定のフォルダの場所", value)
        End Set
    End Property

    Public Shared Property ダイレクト問題表示 As Boolean

    Public Shared ReadOnly Property 仮想デスクトップ有効 As Boolean
        Get
            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\VirtualDesktopEnabled.ini")
        End Get
    End Property

    ''' <summary>
    ''' Cache of the parsed VirtualDesktopEnabled.ini, where Nothing means not yet loaded.
    ''' VirtualDesktopConfigクリア resets it so the next read parses the file again.
    ''' </summary>
    Private Shared VirtualDesktopConfig As Dictionary(Of String, Boolean)

    Public Shared Sub VirtualDesktopConfigクリア()
        VirtualDesktopConfig = Nothing
    End Sub

    Public Shared ReadOnly Property スクールIDを個別に登録する As Boolean
        Get
            ' The marker file doubles as configuration. On first use it is deserialized as a
            ' string-to-Boolean dictionary, and a missing RegisterSchoolIDIndividually entry reads
            ' as False through the default passed to GetItemFromDictionary.
            If 仮想デスクトップ有効 Then
                If VirtualDesktopConfig Is Nothing Then
                    VirtualDesktopConfig = DataContract非シリアル化(Of Dictionary(Of String, Boolean))(GetPath(DalrorioPath.ProductFolder) & "\VirtualDesktopEnabled.ini")
                End If
                Return GetItemFromDictionary(Of String, Boolean)(VirtualDesktopConfig, "RegisterSchoolIDIndividually", False)
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' True when the NonCancelableActivateByUser.ini marker exists or, with the premium system on,
    ''' the school forbids cancellation by users. The school object is consulted only when the
    ''' premium system is enabled, because If(...) evaluates just the chosen branch.
    ''' </summary>
    Public Shared ReadOnly Property ユーザーによる認証取消不可 As Boolean
        Get
            Dim AppDataSetting As Boolean
            Dim NonCancelableActivateByUser_Path As String = GetPath(DalrorioPath.ProductFolder) & "\NonCancelableActivateByUser.ini"
            AppDataSetting = File.Exists(NonCancelableActivateByUser_Path)

            Dim PSSetting As Boolean = If(psApp.プレミアムシステム有効, psApp.スクール.利用者による認証取消不可, False)

            If AppDataSetting Then Return True
            If PSSetting Then Return True

            Return False
        End Get
    End Property

    Public Shared ReadOnly Property クラウド製品 As Boolean
        Get
            Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\CloudProducts.ini"
            Return File.Exists(Path)
        End Get
    End Property

    Public Shared ReadOnly Property クラウド科目を指定する As Boolean
        Get
            Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\CloudSubjects.ini"
            Return File.Exists(Path)
        End Get
    End Property

    ''' <summary>
    ''' Reads CloudSubjects.ini as one comma-separated list of subject IDs. The pieces are not
    ''' trimmed, so IDs must be written without surrounding spaces. Without the file the result is
    ''' an empty array, not Nothing.
    ''' </summary>
    Public Shared ReadOnly Property クラウド科目を指定するID As String()
        Get
            If クラウド科目を指定する Then
                Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\CloudSubjects.ini"
                Dim IDs As String = テキストファイルを読み込み(Path)
                Return IDs.Split(",")
            Else
                Return {}
            End If
        End Get
    End Property

    Private Shared m_ActivateManager As ActivateManager

    ''' <summary>
    ''' The managers in this class follow one pattern: the instance is created on first read, and
    ''' every caller then shares it for the rest of the process.
    ''' </summary>
    Public Shared ReadOnly Property ActivateManager As ActivateManager
        Get
            If m_ActivateManager Is Nothing Then
                m_ActivateManager = New ActivateManager
            End If
            Return m_ActivateManager
        End Get
    End Property

    ''' <summary>
    ''' Staff setting that ユーザーによる認証取消有効 reads to decide whether the PC name is examined.
    ''' </summary>
    Public Shared ReadOnly Property 疑似PC名有効 As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCNameEnable", False)
        End Get
    End Property

    Private Shared m_AdminActionManager As AdminActionManager

    Public Shared ReadOnly Property AdminActionManager() As AdminActionManager
        Get
            If m_AdminActionManager Is Nothing Then
                m_AdminActionManager = New AdminActionManager
            End If
            Return m_AdminActionManager
        End Get
    End Property

    ''' <summary>
    ''' A Deployment.ini marker sends updates to the deployment executable and forces the automatic
    ''' update kind.
    ''' </summary>
    Public Shared ReadOnly Property Deployment As Boolean
        Get
            Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\Deployment.ini"
            Return File.Exists(Path)
        End Get
    End Property

    ''' <summary>
    ''' Starts the deployment executable when Deployment.ini exists, otherwise the ValraDex_exe
    ''' path. By default the call waits for the started program to exit.
    ''' </summary>
    Public Shared Sub UpdateSystem実行(CmdArgs As String, Optional ByVal IsWaitForExit As Boolean = True)
        If Deployment Then
            CommonCode.プログラムを実行(GetPath(DalrorioPath.DalrorioDeployment_exe), CmdArgs, IsWaitForExit)
        Else
            CommonCode.プログラムを実行(GetPath(DalrorioPath.ValraDex_exe), CmdArgs, IsWaitForExit)
        End If
    End Sub

#End Region
#Region " 開発モード関連 "

    Private Shared m_認証済科目 As String()

    ''' <summary>
    ''' Loaded once from ActivatedSubjects.ini (comma-separated IDs) and cached, so edits to the
    ''' file after the first read are not seen. A missing file caches an empty array.
    ''' </summary>
    Public Shared ReadOnly Property 認証済科目 As String()
        Get
            If m_認証済科目 Is Nothing Then
                Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\ActivatedSubjects.ini"
                If System.IO.File.Exists(Path) Then
                    Dim IDs As String = テキストファイルを読み込み(Path)
                    m_認証済科目 = IDs.Split(",")
                Else
                    m_認証済科目 = {}
                End If
            End If
            Return m_認証済科目
        End Get
    End Property

#End Region
#Region " スクール区分 "

    ''' <summary>
    ''' The school type is read from the premium-system school for PremiumSystem users, and for
    ''' main-operator or administrator logins. Lanvitro is fixed. Everyone else gets Unknown.
    ''' </summary>
    Public Shared ReadOnly Property スクール区分 As スクール区分
        Get
            ' Case Else covers Unknown and any staff-chosen kind, so an administrator or main
            ' operator still gets the type from the premium-system school.
            Select Case 利用者識別区分
                Case IxleTia.利用者識別区分.PremiumSystem
                    Return スクール区分取得()
                Case IxleTia.利用者識別区分.Lanvitro
                    Return IxleTia.スクール区分.Lanvitro
                Case Else
                    If psApp.ログイン区分 = ログイン区分.メイン運用者 OrElse
                        psApp.ログイン区分 = ログイン区分.管理者 Then
                        Return スクール区分取得()
                    Else
                        Return IxleTia.スクール区分.Unknown
                    End If
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The school stores its type as text. Nothing, empty text, or text that 列挙体を取得 cannot convert
    ''' all map to Unknown instead of raising an error.
    ''' </summary>
    Private Shared Function スクール区分取得() As スクール区分
        Dim スクール区分 As スクール区分
        If psApp.スクール.スクール区分 Is Nothing OrElse
            psApp.スクール.スクール区分 = "" Then

            スクール区分 = IxleTia.スクール区分.Unknown
        Else
            Try
                スクール区分 = 列挙体を取得(Of スクール区分)(psApp.スクール.スクール区分)
            Catch ex As Exception
                スクール区分 = IxleTia.スクール区分.Unknown
            End Try
        End If

        Return スクール区分
    End Function

    ''' <summary>
    ''' Lets staff force an identification kind. 利用者識別区分 uses it only while the 有効 flag is True and
    ''' the premium system is off.
    ''' </summary>
    Public Shared Property スタッフログイン利用者識別区分有効 As Boolean
    Public Shared Property スタッフログイン利用者識別区分 As 利用者識別区分

#End Region
#Region " 利用者識別区分 "

    ''' <summary>
    ''' Priority order: the premium system first, then the staff override, then any logged-in main
    ''' operator, administrator or user gives Unknown. Only when none of these apply is
    ''' UserIdentificationType.ini read, and a missing file or an unconvertible name also gives
    ''' Unknown.
    ''' </summary>
    Public Shared ReadOnly Property 利用者識別区分 As 利用者識別区分
        Get
            Dim 区分 As 利用者識別区分

            If psApp.プレミアムシステム有効 Then
                区分 = IxleTia.利用者識別区分.PremiumSystem
            Else

                If スタッフログイン利用者識別区分有効 Then
                    区分 = スタッフログイン利用者識別区分
                Else
                    If psApp.ログイン区分 = ログイン区分.メイン運用者 OrElse
                        psApp.ログイン区分 = ログイン区分.管理者 OrElse
                        psApp.ログイン区分 = ログイン区分.利用者 Then
                        区分 = IxleTia.利用者識別区分.Unknown
                    Else ' 未ログインの利用者の自動登録
                        Dim File As String = GetPath(DalrorioPath.ProductFolder) & "\UserIdentificationType.ini"
                        If System.IO.File.Exists(File) Then
                            Dim 文字列 As String = CommonCode.テキストファイルを読み込み(File)
                            Try
                                区分 = 列挙体を取得(Of 利用者識別区分)(文字列)
                            Catch ex As Exception
                                区分 = IxleTia.利用者識別区分.Unknown
                            End Try
                        Else
                            区分 = IxleTia.利用者識別区分.Unknown
                        End If
                    End If
                End If

            End If

            Return 区分
        End Get
    End Property

    ''' <summary>
    ''' Only PremiumSystem users are identified by school and user ID, with an empty unique key.
    ''' Every other case sends DalrorioUniqueKey and a fixed school ID.
    ''' </summary>
    Public Shared ReadOnly Property 利用者識別子 As psService.利用者識別子
        Get
            ' The kind is sent to the service as its enum name, and the property is evaluated
            ' again for the Select below.
            Dim 利用者識別区分 As String = Dalrorio.利用者識別区分.ToString
            Dim スクールID As String
            Dim 利用者ID As Integer?
            Dim UniqueKey As String
            Select Case Dalrorio.利用者識別区分
                Case IxleTia.利用者識別区分.PremiumSystem
                    スクールID = psApp.スクール.スクールID
                    利用者ID = psApp.利用者.利用者ID
                    UniqueKey = ""
                Case IxleTia.利用者識別区分.Lanvitro
                    スクールID = "Lanvitro"
                    利用者ID = Nothing
                    UniqueKey = DalrorioUniqueKey
                Case Else
                    スクールID = "Unknown"
                    利用者ID = Nothing
                    UniqueKey = DalrorioUniqueKey
            End Select
            ' 利用者ID stays Nothing outside the premium system, so the nullable field is empty for
            ' Lanvitro and Unknown users.
            Return New psService.利用者識別子 With {
                .利用者識別区分 = 利用者識別区分,
                .スクールID = スクールID,
                .利用者ID = 利用者ID,
                .DalrorioUniqueKey = UniqueKey
            }
        End Get
    End Property

    ''' <summary>
    ''' デバッグ用
    ''' </summary>
    Public Shared ReadOnly Property 利用者識別区分文字列表現 As String
        Get
            ' For debugging. Reading DalrorioUniqueKey here can write the Remain registry value on
            ' first use.
            Dim 利用者識別子 As psService.利用者識別子 = Dalrorio.利用者識別子
            ' Besides the unique key read through 利用者識別子, building this text also evaluates
            ' ユーザーによる認証取消有効 and 自動アップデート区分, so it reads the registry and several marker files.
            Dim 文字列表現 As String = "利用者識別区分：" & Dalrorio.利用者識別区分.ToString & vbCrLf &
                                   "スクールID：" & 利用者識別子.スクールID & vbCrLf &
                                   "利用者ID：" & NothingToAnyValue(Of String)(利用者識別子.利用者ID, "") & vbCrLf &
                                   "DalrorioUniqueKey：" & 利用者識別子.DalrorioUniqueKey & vbCrLf &
                                   "IsTempKey：" & If(TempDalrorioUniqueKey <> "", "True", "False")
            文字列表現 &= vbCrLf & "PC名：" & UCase(PC名を取得する)
            文字列表現 &= vbCrLf & "ユーザーによる認証取消有効：" & ユーザーによる認証取消有効
            文字列表現 &= vbCrLf & "自動アップデート区分：" & 自動アップデート区分.ToString
            Return 文字列表現
        End Get
    End Property

    Public Shared Property 個人情報同意 As psService.個人情報同意
    Public Shared ReadOnly Property 個人情報同意を行う() As Boolean
        Get
            ' VB gives AndAlso higher precedence than OrElse. This reads as (PremiumSystem AndAlso
            ' 個人情報同意有効) OrElse Lanvitro, so a Lanvitro user always needs consent.
            If 利用者識別区分 = IxleTia.利用者識別区分.PremiumSystem AndAlso
                psApp.スクール.個人情報同意有効 = True OrElse
                利用者識別区分 = IxleTia.利用者識別区分.Lanvitro Then

                Return True
            Else
                Return False
            End If
        End Get
    End Property

#End Region
#Region " DalrorioUniqueKey "

    ''' <summary>
    ''' Reading this property can write to the registry. On first use the key is copied from the
    ''' CurrentUser_Dalrorio key into the Remain subkey. If neither holds a key, a new GUID in "N"
    ''' format (32 hex digits, no hyphens) is created. Every later read then returns the same Remain
    ''' value.
    ''' </summary>
    Public Shared ReadOnly Property DalrorioUniqueKey As String
        Get
            Dim Remain As String = GetRegistry(サブキー区分.CurrentUser_Dalrorio_Remain, "DalrorioUniqueKey", "")
            If Remain = "" Then
                Dim Dalrorio As String = GetRegistry(サブキー区分.CurrentUser_Dalrorio, "DalrorioUniqueKey", "")
                If Dalrorio = "" Then
                    Dalrorio = Guid.NewGuid.ToString("N")
                End If
                SetRegistry(サブキー区分.CurrentUser_Dalrorio_Remain, "DalrorioUniqueKey", Dalrorio)
                Remain = Dalrorio
            End If
            ' The Remain value is ensured before this check. Even when a staff temp key wins, the
            ' permanent key therefore already exists for later non-staff reads.
            If スタッフ専用 Then
                Dim TempKey As String = TempDalrorioUniqueKey
                If TempKey = "" Then
                    Return Remain
                Else
                    Return TempKey
                End If
            Else
                Return Remain
            End If
        End Get
    End Property

    ''' <summary>
    ''' Staff only: the stored string is deserialized into a list of TempDalrorioUniqueKey entries,
    ''' and the first entry flagged IsCurrentKey supplies the key. Nothing stored, no flagged entry,
    ''' or a non-staff user all give an empty result, which DalrorioUniqueKey treats as no override.
    ''' </summary>
    Public Shared ReadOnly Property TempDalrorioUniqueKey As String
        Get
            If スタッフ専用 Then
                Dim Json As String = GetRegistry(サブキー区分.CurrentUser_Dalrorio, "TempDalrorioUniqueKey", "")
                If Json = "" Then
                    Return ""
                Else
                    Dim TempDalrorioUniqueKeys = DataContract非シリアル化FromString(Of List(Of IxleTia.TempDalrorioUniqueKey))(Json)
                    Dim CurrentKey = (From x In TempDalrorioUniqueKeys Where x.IsCurrentKey).FirstOrDefault
                    If CurrentKey Is Nothing Then
                        Return ""
                    Else
                        Return CurrentKey.Key
                    End If
                End If
            Else
                Return ""
            End If
        End Get
    End Property

#End Region
#Region " クラウド認証関連 "

    Private Shared m_利用者自動登録Manager As 利用者自動登録Manager

    Public Shared ReadOnly Property 利用者自動登録Manager As 利用者自動登録Manager
        Get
            If m_利用者自動登録Manager Is Nothing Then m_利用者自動登録Manager = New 利用者自動登録Manager
            Return m_利用者自動登録Manager
        End Get
    End Property

#End Region
#Region " 研究開発 "

    Private Shared m_CATManager As CATManager
    Public Shared ReadOnly Property CATManager As CATManager
        Get
            If m_CATManager Is Nothing Then
                m_CATManager = New CATManager
            End If
            Return m_CATManager
        End Get
    End Property

    Private Shared m_CALManager As CALManager
    Public Shared ReadOnly Property CALManager As CALManager
        Get
            If m_CALManager Is Nothing Then
                m_CALManager = New CALManager
            End If
            Return m_CALManager
        End Get
    End Property

    Private Shared m_DalrorioCloudManager As DalrorioCloudManager
    Public Shared ReadOnly Property DalrorioCloudManager As DalrorioCloudManager
        Get
            If m_DalrorioCloudManager Is Nothing Then
                m_DalrorioCloudManager = New DalrorioCloudManager
            End If
            Return m_DalrorioCloudManager
        End Get
    End Property

    ''' <summary>
    ''' Working area for XML judging under AdminData. The same base path with a .zip suffix is the
    ''' copied package, so the folder and the archive sit side by side.
    ''' </summary>
    Public Shared ReadOnly Property Xml判定_Directory As String
        Get
            Return GetPath(DalrorioPath.AdminData) & "\XmlJudgment"
        End Get
    End Property

    ''' <summary>
    ''' Order matters. Leftovers are removed first because File.Copy does not overwrite an existing
    ''' target. The open document is saved next so the copy reflects the latest edits, and only then
    ''' is the package copied and extracted. A failed save is ignored and the last saved state is
    ''' used.
    ''' </summary>
    Public Shared Sub Xml判定_OpenFiles()

        Xml判定_DeleteFiles()

        Try
            App構造.Office構造.Office操作.現在開いているファイルを上書き保存()
        Catch ex As Exception

        End Try

        ' The current question's document in the default folder is copied under a .zip name so
        ' Zipファイル展開 can unpack the XML parts of the Office package.
        File.Copy(GetPath(DalrorioPath.既定のフォルダ) & "\" & 問題c.現在の問題.ファイル名, Xml判定_Directory & ".zip")

        Zipファイル展開(Xml判定_Directory & ".zip", Xml判定_Directory, True)

    End Sub

    ''' <summary>
    ''' Each deletion is guarded separately and its errors ignored, so a locked archive does not
    ''' stop the folder cleanup.
    ''' </summary>
    Public Shared Sub Xml判定_DeleteFiles()

        If File.Exists(Xml判定_Directory & ".zip") Then
            Try
                File.Delete(Xml判定_Directory & ".zip")
            Catch ex As Exception

            End Try
        End If

        If Directory.Exists(Xml判定_Directory) Then
            Try
                CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(Xml判定_Directory))
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' XmlFile is appended to the folder path with no separator added, so callers pass a relative
    ''' path that starts with a backslash.
    ''' </summary>
    Public Shared Function Xml判定_GetAttributeValue(XmlFile As String, XPath As String, Name As String) As String
        Return GetXmlAttributeValueByXPath(Xml判定_Directory & XmlFile, XPath, Name)
    End Function

#End Region
#Region " Office関連 "

    Public Shared Property Office起動時に型のキャストをしない As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "Office起動時に型のキャストをしない", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "Office起動時に型のキャストをしない", value)
        End Set
    End Property

    Public Shared Property Officeインストールチェックを無効にする As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "DisableOfficeCheck", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "DisableOfficeCheck", value)
        End Set
    End Property

    Public Shared Property 動画をInternetExplorerで再生する As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "VideoPlayByIE", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "VideoPlayByIE", value)
        End Set
    End Property

    Public Shared Property タスクバーを常に表示する As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "AlwaysTaskbarDisplay", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "AlwaysTaskbarDisplay", value)
        End Set
    End Property

    Public Shared Property 完成例を表示しない As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayCompletionExample", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayCompletionExample", value)
        End Set
    End Property

    Public Shared ReadOnly Property インターネットに接続されているか() As Boolean
        Get
            Return CommonCode.インターネットに接続されているか()
        End Get
    End Property

    Public Shared ReadOnly Property ライセンス認証を表示しない As Boolean
        Get
            Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\NotDisplayLicenseActivation.ini"

            Return File.Exists(Path)
        End Get
    End Property

    ''' <summary>
    ''' Returns the marker file's whole text unchanged, or an empty string when the marker is
    ''' absent.
    ''' </summary>
    Public Shared ReadOnly Property ライセンス認証を表示しないURL As String
        Get
            If ライセンス認証を表示しない Then
                Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\NotDisplayLicenseActivation.ini"
                Return テキストファイルを読み込み(Path)
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' Deployment installs count as auto-update enabled even without AutoUpdate.ini.
    ''' </summary>
    Public Shared ReadOnly Property 自動アップデート有効 As Boolean
        Get
            If Deployment Then Return True
            Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\AutoUpdate.ini"
            Return File.Exists(Path)
        End Get
    End Property

    ''' <summary>
    ''' Decision order: the user's registry switch disables first, a Deployment install means 自動,
    ''' and otherwise AutoUpdate.ini decides. The file's text must be exactly SemiAutoUpdate to give
    ''' 準自動. Any other text, including an empty file, means 自動, and no file means 無効.
    ''' </summary>
    Public Shared ReadOnly Property 自動アップデート区分 As 自動アップデート区分
        Get
            If 自動アップデートを無効にする Then
                Return IxleTia.自動アップデート区分.無効
            End If

            If Deployment Then
                Return IxleTia.自動アップデート区分.自動
            Else

                If 自動アップデート有効 Then
                    Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\AutoUpdate.ini"
                    Dim 区分 = テキストファイルを読み込み(Path)
                    If 区分 = "SemiAutoUpdate" Then
                        Return IxleTia.自動アップデート区分.準自動
                    Else
                        Return IxleTia.自動アップデート区分.自動
                    End If
                Else
                    Return IxleTia.自動アップデート区分.無効
                End If
            End If
        End Get
    End Property

    Public Shared Property 自動アップデートを無効にする As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "自動アップデートを無効にする", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "自動アップデートを無効にする", value)
        End Set
    End Property

    ''' <summary>
    ''' Research-and-development features need the ResearchAndDevelopment.ini marker and are cut off
    ''' by the compile-time staff switch.
    ''' </summary>
    Public Shared ReadOnly Property 研究開発有効 As Boolean
        Get
            If スタッフ専用_研究開発_強制的に無効にする Then Return False

            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\ResearchAndDevelopment.ini")
        End Get
    End Property

    Public Shared Property 研究開発_telvibex As Boolean
    Public Shared Property 研究開発_prirelia As Boolean

    ''' <summary>
    ''' No feedback without a login. Users also need the school's user-feedback flag. Administrators
    ''' need only the school flag. FeedbackToDalrorio.ini enables it for any logged-in role.
    ''' </summary>
    Public Shared ReadOnly Property ナレローへのフィードバック有効 As Boolean
        Get
            Dim FeedbackInIni = File.Exists(GetPath(DalrorioPath.ProductFolder) & "\FeedbackToDalrorio.ini")
            Select Case psApp.ログイン区分
                Case ログイン区分.未ログイン
                    Return False
                Case ログイン区分.利用者
                    If FeedbackInIni OrElse (psApp.スクール.フィードバック有効 AndAlso psApp.スクール.フィードバック利用者有効) Then
                        Return True
                    Else
                        Return False
                    End If
                Case ログイン区分.管理者, ログイン区分.メイン運用者
                    If FeedbackInIni OrElse psApp.スクール.フィードバック有効 Then
                        Return True
                    Else
                        Return False
                    End If
                Case Else
                    Return False
            End Select
        End Get
    End Property

    Public Shared ReadOnly Property プレミアムシステムの無効化を禁ずる As Boolean
        Get
            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\CanNotInvalidatePremiumSystem.ini")
        End Get
    End Property

    Public Shared ReadOnly Property スクールIDを登録する As Boolean
        Get
            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\RegisterSchoolID.ini")
        End Get
    End Property

    ''' <summary>
    ''' Returns the whole text of RegisterSchoolID.ini as the school ID, or an empty string when the
    ''' marker is absent.
    ''' </summary>
    Public Shared ReadOnly Property スクールIDを登録する_スクールID As String
        Get
            If スクールIDを登録する Then
                Dim File As String = GetPath(DalrorioPath.ProductFolder) & "\RegisterSchoolID.ini"
                Return テキストファイルを読み込み(File)
            Else
                Return ""
            End If
        End Get
    End Property

#End Region
#Region " スタートアップスキルチェック "

    Public Shared ReadOnly Property スタートアップスキルチェック有効 As Boolean
        Get
            Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\StartUpSkillCheck.ini"
            Return File.Exists(Path)
        End Get
    End Property

    ''' <summary>
    ''' StartUpSkillCheck.ini holds "subjectID,flag", and the second piece must parse as True or
    ''' False. For example, "X1,True" gives True here and "X1" from the subject-ID property. A file
    ''' with no comma makes the index throw, and other flag text makes Boolean.Parse throw.
    ''' </summary>
    Public Shared ReadOnly Property スタートアップスキルチェック大学生協専用 As Boolean
        Get
            If スタートアップスキルチェック有効 Then
                Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\StartUpSkillCheck.ini"
                Dim FileString = テキストファイルを読み込み(Path)
                Dim Splited = FileString.Split(",")
                Return Boolean.Parse(Splited(1))
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the text before the first comma is used, so a file with no comma returns its whole
    ''' text.
    ''' </summary>
    Public Shared ReadOnly Property スタートアップスキルチェック科目ID As String
        Get
            If スタートアップスキルチェック有効 Then
                Dim Path As String = GetPath(DalrorioPath.ProductFolder) & "\StartUpSkillCheck.ini"
                Dim FileString = テキストファイルを読み込み(Path)
                Dim Splited = FileString.Split(",")
                Return Splited(0)
            Else
                Return ""
            End If
        End Get
    End Property

    Public Shared Property スタートアップスキルチェック表示しない As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "StartUpSkillCheckNotDisplay", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "StartUpSkillCheckNotDisplay", value)
        End Set
    End Property

    ''' <summary>
    ''' The counter defaults to 0 when nothing is stored. An Integer written through SetRegistry is
    ''' stored as a DWORD.
    ''' </summary>
    Public Shared Property スタートアップスキルチェック実施回数 As Integer
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "StartUpSkillCheckCount", 0)
        End Get
        Set(ByVal value As Integer)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "StartUpSkillCheckCount", value)
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing, not an empty array, when the summary file does not exist. The setter
    ''' overwrites the whole file.
    ''' </summary>
    Public Shared Property スタートアップスキルチェックサマリー As TestResultSummryItem()
        Get
            Dim Path As String = GetPath(DalrorioPath.AdminData) & "\TestResultSummryItem.xml"
            If System.IO.File.Exists(Path) Then
                Return DataContract非シリアル化(Of TestResultSummryItem())(Path)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As TestResultSummryItem())
            DataContractシリアル化(Of TestResultSummryItem())(value,
                                                         GetPath(DalrorioPath.AdminData) & "\TestResultSummryItem.xml")
        End Set
    End Property

#End Region

    Public Shared Property 科目モード As 科目モード

    Private Shared m_科目カテゴリc As 科目カテゴリc
    Public Shared ReadOnly Property 科目カテゴリc As 科目カテゴリc
        Get
            If m_科目カテゴリc Is Nothing Then
                m_科目カテゴリc = New 科目カテゴリc
            End If
            Return m_科目カテゴリc
        End Get
    End Property

    Private Shared m_ブロブリスト As ブロブリスト
    Public Shared ReadOnly Property ブロブリスト As ブロブリスト
        Get
            If m_ブロブリスト Is Nothing Then
                m_ブロブリスト = New ブロブリスト
            End If
            Return m_ブロブリスト
        End Get
    End Property

    Public Shared ReadOnly Property OfficeVersionConstraint As Boolean
        Get
            Return File.Exists(GetPath(DalrorioPath.ProductFolder) & "\OfficeVersionConstraint.ini")
        End Get
    End Property

    ''' <summary>
    ''' Takes the latest of the program sync time and every subject's sync time, skipping Nothing
    ''' values. If the program time is Nothing and two subjects hold times A and a later B, the
    ''' result is B; with no times at all it stays Nothing. Reading this enumerates 科目c.
    ''' </summary>
    Public Shared ReadOnly Property LatestSyncTime As Date?
        Get
            Dim SyncTime As Date? = ProgramSyncTime
            For Each k As 科目 In 科目c
                Dim SubjectSyncTime As Date? = k.SubjectSyncTime
                If SubjectSyncTime IsNot Nothing Then
                    If SyncTime Is Nothing Then
                        SyncTime = SubjectSyncTime
                    Else
                        If SubjectSyncTime > SyncTime Then
                            SyncTime = SubjectSyncTime
                        End If
                    End If
                End If
            Next
            Return SyncTime
        End Get
    End Property

    ''' <summary>
    ''' Program.SyncTime.xml holds a serialized nullable date. Its absence means no sync has been
    ''' recorded and gives Nothing.
    ''' </summary>
    Public Shared ReadOnly Property ProgramSyncTime As Date?
        Get
            Dim Path As String = GetPath(DalrorioPath.SyncTime) & "\Program.SyncTime.xml"

            Dim SyncTime As Date? = Nothing
            If File.Exists(Path) Then
                SyncTime = DataContract非シリアル化(Of Date?)(Path)
            End If

            Return SyncTime
        End Get
    End Property

    ''' <summary>
    ''' The value is passed through its string form and parsed again, which yields an
    ''' unspecified-kind date. ToLocalTime then treats that date as UTC and shifts it to local time.
    ''' </summary>
    Public Shared ReadOnly Property LatestSynctimeLocal As Date?
        Get
            If LatestSyncTime Is Nothing Then
                Return Nothing
            Else
                Return Date.Parse(CType(LatestSyncTime.Value, String)).ToLocalTime
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same conversion as LatestSynctimeLocal, applied to the program sync time only.
    ''' </summary>
    Public Shared ReadOnly Property ProgramSyncTimeLocal As Date?
        Get
            If ProgramSyncTime IsNot Nothing Then
                Return Date.Parse(CType(ProgramSyncTime.Value, String)).ToLocalTime
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Shared ReadOnly Property ProgramVersion As String
        Get
            Return 日付をバージョンに変換(ProgramSyncTimeLocal).ToString
        End Get
    End Property

    Public Shared ReadOnly Property Version As String
        Get
            Return 日付をバージョンに変換(LatestSynctimeLocal).ToString
        End Get
    End Property

    Public Shared Property QuestionData As DalrorioCloudService.QuestionData

    ''' <summary>
    ''' Dir with the directory attribute returns the last folder name of the startup path. The
    ''' result is True in a folder named Debug, False in one named Release, and the property throws
    ''' anywhere else, such as an installed copy.
    ''' </summary>
    Public Shared ReadOnly Property IsDebug As Boolean
        Get
            If Dir(Application.StartupPath, FileAttribute.Directory) = "Debug" Then
                Return True
            ElseIf Dir(Application.StartupPath, FileAttribute.Directory) = "Release" Then
                Return False
            Else
                Throw New Exception("開発環境でなければデバックかどうか判別できません")
            End If
        End Get
    End Property

#Region " ショートカットキー関連 "

    Private Const DefaultShortCutKeyDemoGuid As Integer = 68 'D
    Private Const DefaultShortCutKeyReset As Integer = 82 'R
    Private Const DefaultShortCutKeyJudgment As Integer = 72 'H

    Private Shared m_ShortCutKeys As Dictionary(Of String, Integer)
    ''' <summary>
    ''' Built once from the premium user's setting and cached, so later changes to the user's string
    ''' are not read again. An empty setting loads the three defaults. Otherwise the text is a
    ''' comma-separated list of "Name Code" pairs, for example "ShortCutKeyReset
    ''' 82,ShortCutKeyJudgment 72".
    ''' </summary>
    Private Shared ReadOnly Property ShortCutKeys() As Dictionary(Of String, Integer)
        Get
            If m_ShortCutKeys Is Nothing Then
                m_ShortCutKeys = New Dictionary(Of String, Integer)
                If psApp.利用者.ショートカットキー = "" Then
                    m_ShortCutKeys.Add("ShortCutKeyDemoGuid", DefaultShortCutKeyDemoGuid)
                    m_ShortCutKeys.Add("ShortCutKeyReset", DefaultShortCutKeyReset)
                    m_ShortCutKeys.Add("ShortCutKeyJudgment", DefaultShortCutKeyJudgment)
                Else
                    Dim spKeys As String() = psApp.利用者.ショートカットキー.Split(",")
                    For Each key As String In spKeys
                        Dim sKeys As String() = key.Split(" ")
                        ' The code text is implicitly converted to Integer. A repeated name makes
                        ' Dictionary.Add throw, and an entry without a space makes the index
                        ' throw.
                        m_ShortCutKeys.Add(sKeys(0), sKeys(1))
                    Next
                End If
            End If
            Return m_ShortCutKeys
        End Get
    End Property

    ''' <summary>
    ''' Turns the cached dictionary back into the "Name Code,Name Code" form used by the user
    ''' setting. It reads the backing field directly, so ShortCutKeys must already have been built,
    ''' for example by a premium-mode key read or write, before this is called.
    ''' </summary>
    Public Shared ReadOnly Property ショートカットキー文字列 As String
        Get
            Dim ret As String = ""
            For Each k As KeyValuePair(Of String, Integer) In m_ShortCutKeys
                If ret <> "" Then ret = ret & ","
                ret = ret & k.Key & " " & k.Value
            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Premium users keep the flag on their user record, where Nothing reads as False. Everyone
    ''' else uses the registry, with a default of False.
    ''' </summary>
    Public Shared Property ショートカットキー有効() As Boolean
        Get
            If psApp.プレミアムシステム有効 Then
                If psApp.利用者.ショートカットキー有効 Is Nothing Then
                    Return False
                Else
                    Return psApp.利用者.ショートカットキー有効
                End If
            Else
                Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeysEnable", False)
            End If
        End Get
        Set(ByVal value As Boolean)
            If psApp.プレミアムシステム有効 Then
                psApp.利用者.ショートカットキー有効 = value
            Else
                SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeysEnable", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' In premium mode, a name missing from the dictionary makes FirstOrDefault return an empty
    ''' pair whose Value is 0. Outside premium mode the registry holds the key code, with the
    ''' constant as default. The reset and judgment keys below work the same way.
    ''' </summary>
    Public Shared Property ショートカットキー_デモと解説 As Integer
        Get
            If psApp.プレミアムシステム有効 Then
                Return (From x In ShortCutKeys Where x.Key = "ShortCutKeyDemoGuid").FirstOrDefault.Value
            Else
                Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeyDemoGuid", DefaultShortCutKeyDemoGuid)
            End If
        End Get
        Set(ByVal value As Integer)
            If psApp.プレミアムシステム有効 Then
                ' Assignment through the indexer adds the name when it is missing. The change
                ' stays in the cached dictionary, and ショートカットキー文字列 can turn it back into text.
                ShortCutKeys("ShortCutKeyDemoGuid") = value
            Else
                SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeyDemoGuid", value)
            End If
        End Set
    End Property

    Public Shared Property ショートカットキー_リセット As Integer
        Get
            If psApp.プレミアムシステム有効 Then
                Return (From x In ShortCutKeys Where x.Key = "ShortCutKeyReset").FirstOrDefault.Value
            Else
                Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeyReset", DefaultShortCutKeyReset)
            End If
        End Get
        Set(ByVal value As Integer)
            If psApp.プレミアムシステム有効 Then
                ShortCutKeys("ShortCutKeyReset") = value
            Else
                SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeyReset", value)
            End If
        End Set
    End Property

    Public Shared Property ショートカットキー_判定 As Integer
        Get
            If psApp.プレミアムシステム有効 Then
                Return (From x In ShortCutKeys Where x.Key = "ShortCutKeyJudgment").FirstOrDefault.Value
            Else
                Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeyJudgment", DefaultShortCutKeyJudgment)
            End If
        End Get
        Set(ByVal value As Integer)
            If psApp.プレミアムシステム有効 Then
                ShortCutKeys("ShortCutKeyJudgment") = value
            Else
                SetRegistry(サブキー区分.CurrentUser_Dalrorio, "ShortCutKeyJudgment", value)
            End If
        End Set
    End Property

#End Region

#Region " エリア測定 "

    Public Shared Property エリア測定を無効にする As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Staff, "エリア測定を無効にする", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Staff, "エリア測定を無効にする", value)
        End Set
    End Property

#End Region
#Region " インストール履歴c "

    Private Shared m_インストール履歴c As インストール履歴c
    Public Shared ReadOnly Property インストール履歴c As インストール履歴c
        Get
            If m_インストール履歴c Is Nothing Then
                m_インストール履歴c = New インストール履歴c
            End If
            Return m_インストール履歴c
        End Get
    End Property
#End Region
#Region " App情報 "

    Public Shared ReadOnly Property DalrorioIcon As Icon
        Get
            Return My.Resources.DalrorioIcon
        End Get
    End Property

    ''' <summary>
    ''' ProductName is part of every registry key path and of the AdminData folder, so it decides
    ''' where per-product settings and data live.
    ''' </summary>
    Public Shared ReadOnly Property ProductName As String
        Get
            Return My.Application.Info.ProductName
        End Get
    End Property

    ''' <summary>
    ''' A virtual desktop install or the NotCheckOfficeLounched.ini marker forces True. Otherwise
    ''' the registry value applies with a default of True, so the check stays off unless False is
    ''' stored. The setter only affects that registry branch.
    ''' </summary>
    Public Shared Property Office起動チェックを無効にする As Boolean
        Get
            If 仮想デスクトップ有効 Then Return True
            If File.Exists(GetPath(DalrorioPath.ProductFolder) & "\NotCheckOfficeLounched.ini") Then
                Return True
            End If
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "UnenableOfficeCheck", True)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "UnenableOfficeCheck", value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Returns the Y position of the question form: the screen height minus the form height, minus
    ''' the taskbar height when it is shown. For a 768-pixel screen, the default form height 152 and
    ''' a 40-pixel taskbar, the form starts at 576.
    ''' </summary>
    Public Shared Function GetAppの高さ(タスクバー表示 As Boolean, 問題文を最大化 As Boolean) As Integer
        If Not 問題文を最大化 Then
            If タスクバー表示 Then
                Return 画面情報.高さ - 既定の問題フォーム_高さ - 画面情報.タスクバーの高さ
            Else
                Return 画面情報.高さ - 既定の問題フォーム_高さ
            End If
        Else
            If タスクバー表示 Then
                Return 画面情報.高さ - 最大時の問題フォーム_高さ - 画面情報.タスクバーの高さ
            Else
                Return 画面情報.高さ - 最大時の問題フォーム_高さ
            End If
        End If
    End Function

    Public Shared Property 問題フォーム As frm_問題

    ''' <summary>タスクバーの表示状態や問題文を測定した高さと解像度の高さによりApp用ウィンドウが動的に変わることを考慮して問題フォームの大きさを設定するため</summary>
    Public Shared Sub 問題フォームを配置(タスクバー表示 As Boolean, 問題文を最大化 As Boolean)
        ' The form spans the full screen width. The question text fills the panel width minus the
        ' separator image and scroll picture, starts right of the scroll picture and keeps a
        ' 12-pixel top margin, so its height is the panel height minus 12.
        If 問題文を最大化 Then
            問題フォーム.Size = New Size(画面情報.幅, 最大時の問題フォーム_高さ)
        Else
            問題フォーム.Size = New Size(画面情報.幅, 既定の問題フォーム_高さ)
        End If
        問題フォーム.Location = New Point(0, GetAppの高さ(タスクバー表示, 問題文を最大化))
        問題フォーム.問題文.Size = New Size(問題フォーム.Panel問題文.Width - 問題フォーム.Panel切り離し画像.Width - 問題フォーム.pic問題文スクロール.Width,
                                           問題フォーム.Panel問題文.Height - 12)
        問題フォーム.問題文.Location = New Point(問題フォーム.pic問題文スクロール.Width, 12)
    End Sub

    ''' <summary>
    ''' 152 pixels on screens 768 or taller. Below that it shrinks one pixel per missing screen
    ''' pixel, with a floor of 100. A 720-high screen gives 152 - 48 = 104; a 700-high screen would
    ''' give 84, which is raised to 100.
    ''' </summary>
    Private Shared ReadOnly Property 既定の問題フォーム_高さ As Integer
        Get
            If 画面情報.高さ < 768 Then
                If 152 - (768 - 画面情報.高さ) < 100 Then
                    Return 100
                Else
                    Return 152 - (768 - 画面情報.高さ)
                End If
            Else
                Return 152
            End If
        End Get
    End Property

    ''' <summary>
    ''' The text area left after subtracting 34 and the 12-pixel top margin, which is 106 at the
    ''' default height of 152.
    ''' </summary>
    Private Shared ReadOnly Property 既定の問題文_高さ As Integer
        Get
            Return 既定の問題フォーム_高さ - 34 - 12
        End Get
    End Property

    Public Shared Property 問題文_文字列の高さ As Single

    ''' <summary>
    ''' 問題文_文字列の高さ is set from outside after the text is measured. Maximizing is offered only when
    ''' that height exceeds the default text area.
    ''' </summary>
    Public Shared ReadOnly Property 問題文_最大化可能 As Boolean
        Get
            Return 問題文_文字列の高さ > 既定の問題文_高さ
        End Get
    End Property

    ''' <summary>
    ''' Grows the form by the overflow plus 12. With the default 152 (text area 106) and measured
    ''' text of 150, the maximized form is 152 + 150 - 106 + 12 = 208. The sum involves a Single, so
    ''' it is converted back to Integer on return.
    ''' </summary>
    Private Shared ReadOnly Property 最大時の問題フォーム_高さ As Integer
        Get
            If 問題文_最大化可能 Then
                Return 既定の問題フォーム_高さ + 問題文_文字列の高さ - 既定の問題文_高さ + 12
            Else
                Return 既定の問題フォーム_高さ
            End If
        End Get
    End Property

#Region " シミュレーション "

    Public Shared Property シミュレーションサイズ自動調整を無効にする As Boolean
        Get
            Return GetRegistry(サブキー区分.CurrentUser_Dalrorio, "シミュレーションサイズ自動調整を無効にする", False)
        End Get
        Set(ByVal value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "シミュレーションサイズ自動調整を無効にする", value)
        End Set
    End Property

    Private Shared m_App倍率 As Double = 1.0R

    Public Shared Property App倍率 As Double
        Get
            Return m_App倍率
        End Get
        Set(ByVal value As Double)
            m_App倍率 = value
        End Set
    End Property

    ''' <summary>
    ''' Scales in place through ByRef. Each Integer field multiplied by the Double factor is
    ''' converted back with rounding to the nearest even integer. For example, 5 at factor 1.25
    ''' gives 6.25 and becomes 6, and 10 at 1.25 gives 12.5 and becomes 12.
    ''' </summary>
    Public Shared Sub App倍率変換(ByRef point As Point, ByRef size As Size)
        point.X *= Dalrorio.App倍率
        point.Y *= Dalrorio.App倍率
        size.Height *= Dalrorio.App倍率
        size.Width *= Dalrorio.App倍率
    End Sub

    Public Shared Sub App倍率変換(ByRef point As Point)
        point.X *= Dalrorio.App倍率
        point.Y *= Dalrorio.App倍率
    End Sub

    ''' <summary>
    ''' Works on a copy because Size and Point are structures. The argument is left untouched and
    ''' the scaled value is returned; App倍率変換_Point below does the same for points.
    ''' </summary>
    Public Shared Function App倍率変換_Size(size As Size) As Size
        Dim change As Size = size
        change.Height *= Dalrorio.App倍率
        change.Width *= Dalrorio.App倍率
        Return change
    End Function

    Public Shared Function App倍率変換_Point(point As Point) As Point
        Dim change As Point = point
        change.X *= Dalrorio.App倍率
        change.Y *= Dalrorio.App倍率
        Return change
    End Function

#End Region

#Region " 科目マスターc "

    ''' <summary>
    ''' The current master entry, as chosen by 科目マスターc.SetCurrent in 科目初期設定.
    ''' </summary>
    Public Shared ReadOnly Property 科目マスター As 科目マスター
        Get
            Return 科目マスターc.CurrentObject
        End Get
    End Property

    ''' <summary>
    ''' Same folder-name test as IsDebug, but without throwing. GetPath uses it to send
    ''' ProductFolder to the development folder when running from a Debug or Release folder.
    ''' </summary>
    Public Shared ReadOnly Property IsDevelopment As Boolean
        Get
            If Dir(Application.StartupPath, FileAttribute.Directory) = "Debug" OrElse
                Dir(Application.StartupPath, FileAttribute.Directory) = "Release" Then

                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Private Shared m_製品マスターc As 製品マスターc

    Public Shared ReadOnly Property 製品マスターc As 製品マスターc
        Get
            If m_製品マスターc Is Nothing Then m_製品マスターc = New 製品マスターc
            Return m_製品マスターc
        End Get
    End Property

    ''' <summary>
    ''' InstallLog.ini is an XML dataset file read with its schema ignored; without the file the
    ''' table stays empty and an empty array results. Rows whose SeihinID has no product master
    ''' entry are dropped, so the result only holds IDs known to 製品マスターc.
    ''' </summary>
    Public Shared ReadOnly Property インストール済製品ID As Integer()
        Get
            Dim InstallLogPath As String = GetPath(DalrorioPath.ProductFolder) & "\InstallLog.ini"
            ' The typed dataset supplies the table layout even when no file is read.
            Dim InstallLog As New DataSetInstallLog
            Dim InstallLogtb As DataTable = InstallLog.Tables(0)
            If Dir(InstallLogPath, FileAttribute.Normal) <> "" Then
                InstallLog.ReadXml(InstallLogPath, XmlReadMode.IgnoreSchema)
            End If

            Dim l As New List(Of Integer)
            For Each row As DataRow In InstallLogtb.Rows
                Dim k製品 As 製品マスター = 製品マスターc.FindBy製品ID(row("SeihinID"))
                If k製品 IsNot Nothing Then
                    l.Add(k製品.製品ID)
                End If
            Next
            Return l.ToArray()
        End Get
    End Property

#End Region
#Region " 販売先マスターc "

    Private Shared m_販売先マスターc As 販売先マスターc

    Public Shared ReadOnly Property 販売先マスターc As 販売先マスターc
        Get
            If m_販売先マスターc Is Nothing Then m_販売先マスターc = New 販売先マスターc
            Return m_販売先マスターc
        End Get
    End Property

#End Region
#Region " 科目マスターc "

    Private Shared m_科目マスターc As 科目マスターc

    ''' <summary>
    ''' Unlike the other lazy collections, this one is bound right after construction, so the first
    ''' read of the property performs the load.
    ''' </summary>
    Public Shared ReadOnly Property 科目マスターc As 科目マスターc
        Get
            If m_科目マスターc Is Nothing Then
                m_科目マスターc = New 科目マスターc
                m_科目マスターc.バインド()
            End If
            Return m_科目マスターc
        End Get
    End Property

#End Region
#Region " 認証c "

    Private Shared m_認証c As 認証c

    Public Shared ReadOnly Property 認証c As 認証c
        Get
            If m_認証c Is Nothing Then m_認証c = New 認証c
            Return m_認証c
        End Get
    End Property

#End Region
#Region " 科目c "

    Private Shared m_科目c As 科目c

    ''' <summary>
    ''' The properties below all go through 科目, the current subject, so a current subject must have
    ''' been set (see 科目初期設定) before they are used.
    ''' </summary>
    Public Shared ReadOnly Property 科目c As 科目c
        Get
            If m_科目c Is Nothing Then m_科目c = New 科目c
            Return m_科目c
        End Get
    End Property

    Public Shared ReadOnly Property 科目 As 科目
        Get
            Return 科目c.CurrentObject
        End Get
    End Property

    Public Shared ReadOnly Property 習熟度c As 習熟度c
        Get
            Return 科目.習熟度c
        End Get
    End Property

    Public Shared ReadOnly Property ふせんc As ふせんc
        Get
            Return 科目.ふせんc
        End Get
    End Property

    Public Shared ReadOnly Property コメントc As コメントc
        Get
            Return 科目.コメントc
        End Get
    End Property

    Public Shared ReadOnly Property LearningResults As LearningResults
        Get
            Return 科目.LearningResults
        End Get
    End Property

    Public Shared ReadOnly Property 問題c As 問題c
        Get
            Return 科目.問題c
        End Get
    End Property

    ''' <summary>
    ''' Copies the current question collection into a new array, so callers get a snapshot that
    ''' later changes to the collection do not affect.
    ''' </summary>
    Public Shared ReadOnly Property 問題cToArray As 問題()
        Get
            Dim ret As New List(Of 問題)
            For Each x As 問題 In 問題c
                ret.Add(x)
            Next
            Return ret.ToArray
        End Get
    End Property

    Public Shared ReadOnly Property 問題ALLc As 問題ALLc
        Get
            Return 科目.問題ALLc
        End Get
    End Property

    Public Shared ReadOnly Property 学習分野c As 学習分野c
        Get
            Return 科目.学習分野c
        End Get
    End Property

    Public Shared ReadOnly Property 評価スキルc As 評価スキルc
        Get
            Return 科目.評価スキルc
        End Get
    End Property

    Public Shared ReadOnly Property 学習 As 学習
        Get
            Return 科目.学習
        End Get
    End Property

    Public Shared ReadOnly Property DalrorioCloudQuestionData As DalrorioCloudService.QuestionData
        Get
            Return 科目.DalrorioCloudQuestionData
        End Get
    End Property

#End Region
#Region " App.exe 間で受渡し "

    Private Shared m_待受画面非表示 As Boolean

    Public Shared Property 待受画面非表示 As Boolean
        Get
            Return m_待受画面非表示
        End Get
        Set(ByVal value As Boolean)
            m_待受画面非表示 = value
        End Set
    End Property

#End Region
#Region " ClientPC "

    Private Shared m_ClientPC As ClientPC
    Private Shared m_PCスクール名 As String

    ''' <summary>
    ''' Setting Nothing is allowed: the next read then creates a fresh instance. App構造 below behaves
    ''' the same way.
    ''' </summary>
    Public Shared Property ClientPC As ClientPC
        Get
            If m_ClientPC Is Nothing Then m_ClientPC = New ClientPC
            Return m_ClientPC
        End Get
        Set(ByVal value As ClientPC)
            m_ClientPC = value
        End Set
    End Property

#End Region
#Region " App構造 "

    Private Shared m_App構造 As App構造
    Public Shared Property App構造 As App構造
        Get
            If m_App構造 Is Nothing Then m_App構造 = New App構造
            Return m_App構造
        End Get
        Set(ByVal value As App構造)
            m_App構造 = value
        End Set
    End Property

#End Region

    Private Shared m_PersonalSettings As PersonalSettings
    Public Shared ReadOnly Property PersonalSettings As PersonalSettings
        Get
            If m_PersonalSettings Is Nothing Then m_PersonalSettings = New PersonalSettings
            Return m_PersonalSettings
        End Get
    End Property

#Region " 部品 "

    Private Shared m_管理者パスワード As String
    Private Shared m_DirectStart As Boolean = False
    Private Shared ThreadMethodDelegateInstance As ThreadMethodDelegate

    ''' <summary>
    ''' Protected, so the class, which exposes only Shared members, cannot be instantiated from
    ''' outside while subclasses remain possible.
    ''' </summary>
    Protected Sub New()

    End Sub

    ''' <summary>
    ''' EnableVisualStyles has to run before any window is created. The work folders are then
    ''' removed; GetPath creates each folder if it is missing before it is deleted. The first
    ''' exception ends the cleanup silently, leaving any later folders in place.
    ''' </summary>
    Public Shared Sub Create()
        Application.EnableVisualStyles()
        Try
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.既定のフォルダ)))
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.GuideFromMhtToHtm)))
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.InstructionFromMhtToHtm)))
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.SimulationCloud)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the same four work folders as Create, with the same silent stop on the first
    ''' exception.
    ''' </summary>
    Public Shared Sub Finish()
        Try
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.既定のフォルダ)))
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.GuideFromMhtToHtm)))
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.InstructionFromMhtToHtm)))
            CommonCode.フォルダを根こそぎ削除(New DirectoryInfo(GetPath(DalrorioPath.SimulationCloud)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Full subject load: bind 科目c, reset the cloud list, fetch subject versions, then decide per
    ''' subject whether its questions come from the cloud or the local QuestionData folder.
    ''' Administrators also get course-specific custom subjects, then cloud data is downloaded,
    ''' activation info refreshed, and each subject's combined question list rebuilt. An empty 科目ID
    ''' processes every subject; otherwise only the matching subject gets new data, though the later
    ''' steps still run over all subjects.
    ''' </summary>
    Public Shared Sub 科目バインド(Optional ByVal 科目ID As String = "")

        科目c.バインド()

        ' Cloud subjects are appended to this list below, so it starts from Nothing on every call
        ' rather than keeping entries from an earlier bind.
        DalrorioCloudManager.クラウド科目c = Nothing

        Dim SCR As New ServiceClientRun
        ' Retry pattern used throughout this class: a ServiceClientRunException is swallowed and
        ' the call is repeated, while any other exception is rethrown. The loop therefore ends
        ' only on success or on a non-service error.
        While True
            Try
                科目バージョンc = SCR.RunFunc(Of DalrorioCloudService.科目バージョン())(AddressOf DalrorioCloud.Service.Get科目バージョン, "")
                Exit While
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        End While

        For Each k科目 As 科目 In 科目c
            If 科目ID = "" OrElse k科目.科目ID = 科目ID Then
                ' Subjects that already hold question data are left alone, so a repeated bind does
                ' not reload them.
                If k科目.DalrorioCloudQuestionData Is Nothing Then
                    Dim k科目マスター = k科目.科目マスター

                    ' CAT masters always go to the cloud list, and CAL masters go there only when
                    ' the subject can use CAL. Other subjects go to the cloud when flagged as
                    ' cloud; otherwise their question data is loaded from disk.
                    If k科目マスター.CAT Then
                        配列の末尾に値を追加(Of クラウド科目)(DalrorioCloudManager.クラウド科目c,
                                                  New クラウドCAT科目(k科目マスター.科目ID,
                                                                     クラウド科目区分.クラウドCAT科目,
                                                                     DalrorioCloudManager))
                    ElseIf k科目マスター.CAL Then
                        If k科目.CAL利用可能 Then
                            配列の末尾に値を追加(Of クラウド科目)(DalrorioCloudManager.クラウド科目c,
                                                      New クラウドCAL科目(k科目マスター.科目ID,
                                                                         クラウド科目区分.クラウドCAL科目,
                                                                         k科目マスター.CAL_Office区分,
                                                                         k科目マスター.参照元のCAT,
                                                                         DalrorioCloudManager))
                        End If
                    Else
                        If k科目.クラウド Then
                            配列の末尾に値を追加(Of クラウド科目)(DalrorioCloudManager.クラウド科目c,
                                                      New クラウドCAT科目(k科目マスター.科目ID,
                                                                         クラウド科目区分.クラウド科目,
                                                                         DalrorioCloudManager))
                        Else
                            科目バインド_ローカル(k科目)
                        End If

                        ' Shared subjects also fetch their shared questions by subject ID, with
                        ' the same retry loop, whether their main data is local or in the cloud.
                        If k科目マスター.共有科目 Then

                            Dim capr_SCR As New ServiceClientRun
                            While True
                                Try
                                    k科目.共有問題c = capr_SCR.RunFunc1(Of String, DalrorioCloudService.共有問題()) _
                                        (AddressOf DalrorioCloud.Service.Get共有問題By科目ID, k科目.科目ID, "")
                                    Exit While
                                Catch ex As ServiceClientRunException
                                Catch ex As Exception
                                    Throw ex
                                End Try
                            End While

                        End If
                    End If
                End If
            End If
        Next

        ' Only administrators and main operators get custom subjects. With a single course,
        ' membership is tested with that course's ID; with several course IDs, each ID is tried in
        ' turn.
        Select Case psApp.ログイン区分
            Case ログイン区分.管理者, ログイン区分.メイン運用者

                If psApp.カスタム科目c IsNot Nothing Then
                    If psApp.コース IsNot Nothing Then
                        For Each k As psService.カスタム科目 In psApp.カスタム科目c
                            If k(psApp.コース?.コースID) Then
                                配列の末尾に値を追加(Of クラウド科目)(DalrorioCloudManager.クラウド科目c,
                                                          New クラウドカスタム科目(k.科目ID,
                                                                                クラウド科目区分.クラウドカスタム科目,
                                                                                k.カスタム問題c,
                                                                                DalrorioCloudManager))
                            End If
                        Next
                    Else
                        If psApp.コースIDc_Multiple IsNot Nothing AndAlso
                            psApp.コースIDc_Multiple.Length <> 0 Then
                            For Each コースID As Integer In psApp.コースIDc_Multiple
                                For Each k科目 As psService.カスタム科目 In psApp.カスタム科目c
                                    If k科目(コースID) Then
                                        ' A custom subject can belong to several of the listed
                                        ' courses, so its ID is checked against the list first and
                                        ' the subject is added only once.
                                        Dim IDs As String() = DalrorioCloudManager.クラウド科目c.Select(Function(x) x.科目ID).ToArray
                                        If Not IDs.Contains(k科目.科目ID) Then
                                            配列の末尾に値を追加(Of クラウド科目)(DalrorioCloudManager.クラウド科目c,
                                                                      New クラウドカスタム科目(k科目.科目ID,
                                                                                            クラウド科目区分.クラウドカスタム科目,
                                                                                            k科目.カスタム問題c,
                                                                                            DalrorioCloudManager))
                                        End If
                                    End If
                                Next
                            Next
                        End If
                    End If
                End If
            Case Else
                ' 何もしない
        End Select

        ' The cloud download runs only if at least one cloud subject was collected.
        If DalrorioCloudManager.クラウド科目c IsNot Nothing AndAlso
            DalrorioCloudManager.クラウド科目c.Count <> 0 Then

            科目バインド_クラウド()
        End If

        ' For each distinct serial number in the local activations, the serial and its activations
        ' are downloaded and the serial is added to ActivateManager. If this PC's activation is
        ' not yet marked as cancellable by the user (Nothing or False), it is set to True and sent
        ' back to the service.
        If ユーザーによる認証取消有効 Then

            Dim 認証SCR As New ServiceClientRun
            While True
                Try
                    ' Refresh repaints the waiting form immediately, so the message appears before
                    ' the synchronous downloads start.
                    WaitingForm.Instance.msg.Text = "認証情報をダウンロードしています"
                    WaitingForm.Instance.Refresh()
                    ' Distinct keeps the same serial from being downloaded twice when several
                    ' local activations share it.
                    For Each シリアルNO As String In 認証c.ToArray.Select(Function(x) x.シリアルNO).Distinct
                        Dim シリアル As DalrorioCloudService.シリアル
                        シリアル = 認証SCR.RunFunc1 _
                        (Of String, DalrorioCloudService.シリアル)(AddressOf DalrorioCloud.Service.GetシリアルByシリアルNO, シリアルNO, "")
                        If シリアル IsNot Nothing Then
                            Dim シリアル認証c As DalrorioCloudService.認証()
                            シリアル認証c = 認証SCR.RunFunc1 _
                            (Of String, DalrorioCloudService.認証())(AddressOf DalrorioCloud.Service.Get認証ByシリアルNO, シリアルNO, "")
                            If シリアル認証c IsNot Nothing AndAlso シリアル認証c.Count <> 0 Then
                                配列の末尾に値を追加(Of DalrorioCloudService.認証)(シリアル.認証c, シリアル認証c)
                            End If
                            配列の末尾に値を追加(Of DalrorioCloudService.シリアル)(ActivateManager.シリアルc, シリアル)
                            If シリアル.このPCの認証 IsNot Nothing AndAlso
                                (シリアル.このPCの認証.ユーザーによる認証取消有効 Is Nothing OrElse Not シリアル.このPCの認証.ユーザーによる認証取消有効) Then
                                シリアル.このPCの認証.ユーザーによる認証取消有効 = True
                                認証SCR.RunSub1(Of DalrorioCloudService.認証) _
                                (AddressOf DalrorioCloud.Service.Update認証, シリアル.このPCの認証, "")
                            End If
                        End If
                    Next
                    Exit While
                Catch ex As ServiceClientRunException
                Catch ex As Exception
                    Throw ex
                End Try
            End While

        End If

        問題Allビルド()

    End Sub

    ''' <summary>
    ''' Online: download, make sure each custom subject for the user's course or courses exists in
    ''' both 科目c and 科目マスターc, then copy the downloaded items and question data onto the matching
    ''' subjects by kind. Offline: nothing is downloaded, and each cloud subject found in 科目c is
    ''' flagged as lacking an internet connection.
    ''' </summary>
    Private Shared Sub 科目バインド_クラウド()

        If インターネットに接続されているか Then

            DalrorioCloudManager.ダウンロード()

            ' Custom subjects are visited in subject-ID order, so subjects and masters created
            ' here are added in that order.
            For Each k As クラウドカスタム科目 In From x In DalrorioCloudManager.クラウド科目c Where x.クラウド科目区分 = クラウド科目区分.クラウドカスタム科目 Order By x.科目ID
                If psApp.コース IsNot Nothing Then
                    If k.カスタム科目(psApp.コース?.コースID) Then
                        Dim k科目 As 科目 = 科目c.FindBy科目ID(k.科目ID)
                        If k科目 Is Nothing Then
                            k科目 = 科目c.Add(k.科目ID)
                        End If

                        Dim k科目マスター = 科目マスターc.FindBy科目ID(k.科目ID)
                        If k科目マスター Is Nothing Then
                            科目マスターc.Add(k.科目マスターFactory)
                        End If
                    End If
                Else
                    If psApp.コースIDc_Multiple IsNot Nothing AndAlso
                        psApp.コースIDc_Multiple.Length <> 0 Then
                        For Each コースID As Integer In psApp.コースIDc_Multiple
                            If k.カスタム科目(コースID) Then
                                Dim k科目 As 科目 = 科目c.FindBy科目ID(k.科目ID)
                                If k科目 Is Nothing Then
                                    k科目 = 科目c.Add(k.科目ID)
                                End If

                                Dim k科目マスター = 科目マスターc.FindBy科目ID(k.科目ID)
                                If k科目マスター Is Nothing Then
                                    科目マスターc.Add(k.科目マスターFactory)
                                End If
                            End If
                        Next
                    End If
                End If
            Next

            For Each k科目 As クラウド科目 In DalrorioCloudManager.クラウド科目c
                Dim k科目科目 = 科目c.FindBy科目ID(k科目.科目ID)
                Select Case k科目.クラウド科目区分
                    ' For the CAT, CAL and plain cloud kinds, the subject came from 科目c when the
                    ' list was built, so the lookup result is used without a null check. An
                    ' unknown kind throws.
                    Case クラウド科目区分.クラウドCAT科目
                        Dim k科目CAT科目 As クラウドCAT科目 = k科目
                        k科目科目.アイテムc = k科目CAT科目.アイテムc
                        k科目科目.DalrorioCloudQuestionData = k科目CAT科目.DalrorioCloudQuestionData
                    Case クラウド科目区分.クラウドCAL科目
                        Dim k科目CAL科目 As クラウドCAL科目 = k科目
                        k科目科目.アイテムc = k科目CAL科目.アイテムc
                        k科目科目.DalrorioCloudQuestionData = k科目CAL科目.DalrorioCloudQuestionData
                    ' A custom subject only gets data when it exists in 科目c and belongs to the
                    ' current course or, with no single course, to any of the multiple course IDs.
                    Case クラウド科目区分.クラウドカスタム科目
                        Dim kカスタム科目 As クラウドカスタム科目 = k科目
                        If k科目科目 IsNot Nothing AndAlso (kカスタム科目.カスタム科目(psApp.コース?.コースID) OrElse
                            (psApp.コース Is Nothing AndAlso psApp.コースIDc_Multiple IsNot Nothing AndAlso
                             psApp.コースIDc_Multiple.Any(Function(id) kカスタム科目.カスタム科目(id)))) Then
                            k科目科目.DalrorioCloudQuestionData = kカスタム科目.DalrorioCloudQuestionData
                        End If
                    Case クラウド科目区分.クラウド科目
                        ' Plain cloud subjects are used through the base type, and only their
                        ' question data is copied.
                        Dim k科目クラウド = k科目
                        k科目科目.DalrorioCloudQuestionData = k科目クラウド.DalrorioCloudQuestionData
                    Case Else
                        Throw New Exception("クラウド科目区分が不適切です")
                End Select
            Next

        Else

            For Each k科目 As クラウド科目 In DalrorioCloudManager.クラウド科目c
                Dim k科目科目 = 科目c.FindBy科目ID(k科目.科目ID)
                If k科目科目 IsNot Nothing Then k科目科目.クラウド_インターネット未接続 = True
            Next

        End If

    End Sub

    ''' <summary>
    ''' Loads &lt;ProductFolder&gt;\QuestionData\&lt;科目ID&gt;.QuestionData.xml when it exists.
    ''' Otherwise an empty QuestionData is created with every table set to an empty array, so code
    ''' reading the tables finds zero rows rather than Nothing.
    ''' </summary>
    Private Shared Sub 科目バインド_ローカル(ByVal k科目 As 科目)

        Dim QuestionDataXmlPath_k科目 As String = GetPath(DalrorioPath.QuestionData) & "\" & k科目.科目ID & ".QuestionData.xml"
        If System.IO.File.Exists(QuestionDataXmlPath_k科目) Then
            Dim QuestionData_k科目 As DalrorioCloudService.QuestionData =
                DataContract非シリアル化(Of DalrorioCloudService.QuestionData) _
                (QuestionDataXmlPath_k科目)
            k科目.DalrorioCloudQuestionData = QuestionData_k科目
        Else
            k科目.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData
            k科目.DalrorioCloudQuestionData.問題 = {}
            k科目.DalrorioCloudQuestionData.設問 = {}
            k科目.DalrorioCloudQuestionData.設問判定 = {}
            k科目.DalrorioCloudQuestionData.設問基準 = {}
            k科目.DalrorioCloudQuestionData.設問設定 = {}
            k科目.DalrorioCloudQuestionData.問題スライド = {}
            k科目.DalrorioCloudQuestionData.問題エリア = {}
            k科目.DalrorioCloudQuestionData.学習分野 = {}
            k科目.DalrorioCloudQuestionData.評価スキル = {}
            k科目.DalrorioCloudQuestionData.評価タスク = {}
            k科目.DalrorioCloudQuestionData.関連問題 = {}
        End If

    End Sub

    Public Shared Sub XML関連バインド()

        For Each k科目 As 科目 In 科目c
            XML関連バインド(k科目)
        Next

    End Sub

    ''' <summary>
    ''' Binds the five per-subject data sets from the subject's AdminData folder, with file names
    ''' from psApp.GetLocalFileName for each data type. Passing the subject ID to GetPath creates
    ''' that folder if needed.
    ''' </summary>
    Private Shared Sub XML関連バインド(ByVal k As 科目)

        k.習熟度c.データバインド(GetPath(DalrorioPath.AdminSubjectData, k.科目ID), psApp.GetLocalFileName(k.科目ID, psDataType.MasterLevel))
        k.ふせんc.データバインド(GetPath(DalrorioPath.AdminSubjectData, k.科目ID), psApp.GetLocalFileName(k.科目ID, psDataType.Flag))
        k.コメントc.データバインド(GetPath(DalrorioPath.AdminSubjectData, k.科目ID), psApp.GetLocalFileName(k.科目ID, psDataType.Comment))
        k.LearningResults.データバインド(GetPath(DalrorioPath.AdminSubjectData, k.科目ID), psApp.GetLocalFileName(k.科目ID, psDataType.LearningResult))
        k.LearningRecord.データバインド(GetPath(DalrorioPath.AdminSubjectData, k.科目ID), psApp.GetLocalFileName(k.科目ID, psDataType.LearningRecord))

    End Sub

    ''' <summary>
    ''' Rebuilds each subject's combined question list. 科目バインド calls it last, so the lists reflect
    ''' the newly loaded data.
    ''' </summary>
    Public Shared Sub 問題Allビルド()

        For Each k As 科目 In 科目c
            k.問題ALLc.Rebuild()
        Next

    End Sub

    ''' <summary>
    ''' A guidebook subject is redirected to the subject it guides, and an ArgumentException is
    ''' thrown if that subject is not activated. The current master is set to that root subject,
    ''' then the current subject. 指導書が搭載されている is updated only when the root master is activated or
    ''' installed, and becomes True when the subject was entered through its guidebook.
    ''' </summary>
    Public Shared Sub 科目初期設定(ByVal 科目ID As String)

        Dim 根問題のある科目ID As String
        Dim k科目マスター = 科目マスターc.FindBy科目ID(科目ID)

        If k科目マスター.指導書である Then
            If k科目マスター.指導する科目が認証済である Then
                根問題のある科目ID = k科目マスター.指導する科目ID
            Else
                Throw New ArgumentException("指導書対象科目が認証されていません")
            End If
        Else
            根問題のある科目ID = 科目ID
        End If

        科目マスターc.SetCurrent(根問題のある科目ID)

        If 科目マスター.科目ステータス区分 = 科目ステータス区分.認証済 OrElse
            科目マスター.科目ステータス区分 = 科目ステータス区分.インストール済 Then

            科目c.SetCurrent(根問題のある科目ID)

            If k科目マスター.指導書である Then
                科目.指導書が搭載されている = True
            Else
                科目.指導書が搭載されている = False
            End If

        Else
            科目c.SetCurrent(根問題のある科目ID)
        End If

    End Sub

#End Region

#Region " カルチャ "

    Public Shared ReadOnly Property 現在のカルチャ As CultureInfo
        Get
            Return Thread.CurrentThread.CurrentCulture
        End Get
    End Property

    Public Shared ReadOnly Property 現在のUIカルチャ As CultureInfo
        Get
            Return Thread.CurrentThread.CurrentUICulture
        End Get
    End Property

    ''' <summary>
    ''' Only zh-TW is recognised. Every other culture name maps to 既定値.
    ''' </summary>
    Public Shared ReadOnly Property 現在のカルチャ区分 As カルチャ区分
        Get
            Dim cntryc = 現在のカルチャ.Name
            Select Case cntryc
                Case "zh-TW"
                    Return カルチャ区分.中国語_繁体字_台湾
                Case Else
            End Select
            Return カルチャ区分.既定値
        End Get
    End Property

    ''' <summary>
    ''' The default culture maps to an empty name, which カルチャを設定 turns into the invariant culture.
    ''' </summary>
    Public Shared Function GetCultureName(ByVal culture As カルチャ区分) As String
        Select Case culture
            Case カルチャ区分.中国語_繁体字_台湾
                Return "zh-TW"
            Case Else
                Return ""
        End Select
    End Function

    Public Shared Function GetCultureByName(ByVal culturename As String) As カルチャ区分
        Select Case culturename
            Case "zh-TW"
                Return カルチャ区分.中国語_繁体字_台湾
            Case Else
                Return カルチャ区分.既定値
        End Select
    End Function

    Public Shared ReadOnly Property GetAllCultuers() As カルチャ区分()
        Get
            Dim ls As New List(Of カルチャ区分)
            For Each value In [Enum].GetValues(GetType(カルチャ区分))
                ls.Add(CType(value, カルチャ区分))
            Next
            Return ls.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Sets both the formatting culture and the UI culture on the calling thread only; other
    ''' threads keep theirs. An empty name gives the invariant culture, and an unknown name makes
    ''' the CultureInfo constructor throw.
    ''' </summary>
    Public Shared Sub カルチャを設定(ByVal culture As String)
        Dim _current As New CultureInfo(culture)
        Thread.CurrentThread.CurrentCulture = _current
        Thread.CurrentThread.CurrentUICulture = _current
    End Sub

    Public Shared Sub カルチャを設定(ByVal culture As カルチャ区分)
        カルチャを設定(GetCultureName(culture))
    End Sub

#End Region

    ''' <summary>
    ''' Resolves every known location. Cases wrapped in GetDirectory create the folder when it is
    ''' missing, so just asking for such a path creates it; plain concatenations such as Simulation,
    ''' Demo and Resource do not. Unknown kinds return an empty string.
    ''' </summary>
    Public Shared Function GetPath(ByVal DalrorioPath As DalrorioPath, Optional ByVal SubjectID As String = "") As String

        Select Case DalrorioPath
            Case DalrorioPath.AdminData
                ' Per-user roaming data under
                ' ApplicationData\Dalrorio\<ProductName>\DalrorioAdminData, created on demand;
                ' most data folders below hang off this path.
                Dim AdminData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & "Dalrorio" & "\" & ProductName & "\" & "DalrorioAdminData"
                Return GetDirectory(AdminData)
            Case DalrorioPath.SharedSubjects
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "SharedSubjects")
            Case DalrorioPath.AdministratorToolData
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "AdministratorToolData")
            Case DalrorioPath.SupportToolData
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "SupportToolData")
            Case DalrorioPath.psDownloadFiles
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "psDownloadFiles")
            Case DalrorioPath.AdminSubjectData
                ' With no subject ID, the current subject's ID is used, which requires a current
                ' subject to be set.
                If SubjectID = "" Then
                    Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & 科目.科目ID)
                Else
                    Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & SubjectID)
                End If
            Case DalrorioPath.ErrorLog
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "ErrorLog")
            Case DalrorioPath.UserUploadLog
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "UserUploadLog")
            Case DalrorioPath.TestLog
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "TestLog")
            Case DalrorioPath.StaffComment
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "StaffComment")
            Case DalrorioPath.UploadData
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "UploadData")
            Case DalrorioPath.LocalizeResources
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "LocalizeResources")
            Case DalrorioPath.FeedbackImages
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "FeedbackImages")
            Case DalrorioPath.SimulationCloud
                Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & "SimulationCloud")
            Case DalrorioPath.既定のフォルダ
                Dim Documents As String
                ' The Documents folder can be replaced by a user-chosen location. The subfolder
                ' name depends on the current culture, so switching culture changes which folder
                ' is used.
                If 既定のフォルダの場所を指定する = True Then
                    Documents = 既定のフォルダの場所
                Else
                    Documents = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                End If
                Select Case Dalrorio.現在のカルチャ区分
                    Case カルチャ区分.中国語_繁体字_台湾
                        Return GetDirectory(Documents & "\" & "內建資料夾")
                    Case Else
                        Return GetDirectory(Documents & "\" & "既定のフォルダ")
                End Select
            Case DalrorioPath.GuideFromMhtToHtm
                Return GetDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & "GuideFromMhtToHtm")
            Case DalrorioPath.InstructionFromMhtToHtm
                Return GetDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\" & "InstructionFromMhtToHtm")
            ' Valid only when running from a folder named Debug or Release. In that case the
            ' development root is derived from the startup path by 指定した階層上のパス with 3 levels;
            ' anywhere else this throws, which is why ProductFolder checks IsDevelopment first.
            Case DalrorioPath.DevelopmentFolder
                Dim AppPath As String = Application.StartupPath
                If Dir(AppPath, FileAttribute.Directory) = "Debug" OrElse
                    Dir(AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(AppPath, 3)
                End If
                Throw New Exception("開発環境でないので開発フォルダを取得できません")
            Case DalrorioPath.LocalizeResourcesInProject
                Return GetPath(DalrorioPath.DevelopmentFolder) & "\Dalrorio\LocalizeResources"
            ' SubjectData, References, DemoWebPages and DigitalLicenceCard sit under the
            ' development folder, so they are only available in development builds.
            Case DalrorioPath.SubjectData
                Return GetDirectory(GetPath(DalrorioPath.DevelopmentFolder) & "\" & "SubjectData")
            Case DalrorioPath.References
                Return GetDirectory(GetPath(DalrorioPath.DevelopmentFolder) & "\" & "References")
            Case DalrorioPath.DemoWebPages
                Return GetDirectory(GetPath(DalrorioPath.DevelopmentFolder) & "\" & "DemoWebPages")
            Case DalrorioPath.DigitalLicenceCard
                Return GetDirectory(GetPath(DalrorioPath.DevelopmentFolder) & "\" & "DigitalLicenceCard")
            ' Installed copies use the startup folder, and development builds use the development
            ' folder. Every marker-file property in this class resolves through this case.
            Case DalrorioPath.ProductFolder
                If IsDevelopment Then
                    Return GetPath(DalrorioPath.DevelopmentFolder)
                End If
                Return Application.StartupPath
            Case DalrorioPath.SyncTime
                Return GetPath(DalrorioPath.ProductFolder) & "\SyncTime"
            Case DalrorioPath.DB_PW
                Return ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            Case DalrorioPath.OfflineAct
                Return GetPath(DalrorioPath.ProductFolder) & "\OfflineAct.mdb"
            Case DalrorioPath.OfflineAct_PW
                Return GetPath(DalrorioPath.OfflineAct) & GetPath(DalrorioPath.DB_PW)
            Case DalrorioPath.DalrorioProducts
                Return GetDirectory(GetPath(DalrorioPath.ProductFolder) & "\DalrorioProducts")
            Case DalrorioPath.SetupBuilderTemplates
                Return GetDirectory(GetPath(DalrorioPath.ProductFolder) & "\" & "SetupBuilderTemplates")
            Case DalrorioPath.SchoolBuilderTemplates
                Return GetDirectory(GetPath(DalrorioPath.ProductFolder) & "\" & "SchoolBuilderTemplates")
            Case DalrorioPath.Simulation
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "Simulation"
            Case DalrorioPath.Demo
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "Demo"
            Case DalrorioPath.Resource
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "Resource"
            Case DalrorioPath.ResourceCorrect
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "ResourceCorrect"
            Case DalrorioPath.CompletionExample
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "CompletionExample"
            Case DalrorioPath.Guide
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "Guide"
            Case DalrorioPath.Instruction
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "Instruction"

            Case DalrorioPath.Xml判定検査
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "XmlJudgmentInspection"

            Case DalrorioPath.LearningItems
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "LearningItems"
            Case DalrorioPath.CommonData
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "CommonData"
            Case DalrorioPath.正解wav
                Return GetPath(DalrorioPath.CommonData) & "\" & "正解.wav"
            Case DalrorioPath.不正解wav
                Return GetPath(DalrorioPath.CommonData) & "\" & "不正解.wav"
            Case DalrorioPath.習熟度アップサウンド
                Return GetPath(DalrorioPath.CommonData) & "\" & "アップ.wav"
            Case DalrorioPath.習熟度ダウンサウンド
                Return GetPath(DalrorioPath.CommonData) & "\" & "ダウン.wav"
            ' Executable paths follow one pattern. In a Debug or Release folder they point into
            ' the sibling project's bin\Debug or bin\Release under the development root; otherwise
            ' the file sits next to the running program.
            Case DalrorioPath.Dalrorio_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\Dalrorio\bin\Debug\Dalrorio.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\Dalrorio\bin\Release\Dalrorio.exe"
                Else
                    Return _AppPath & "\Dalrorio.exe"
                End If
            Case DalrorioPath.DorteRio_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DorteRio\bin\Debug\DorteRio.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DorteRio\bin\Release\DorteRio.exe"
                Else
                    Return _AppPath & "\DorteRio.exe"
                End If
            Case DalrorioPath.DalrorioSimulationTool_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioSimulationTool\bin\Debug\DalrorioSimulationTool.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioSimulationTool\bin\Release\DalrorioSimulationTool.exe"
                Else
                    Return _AppPath & "\DalrorioSimulationTool.exe"
                End If
            Case DalrorioPath.DorteRio_config
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DorteRio\bin\Debug\DorteRio.exe.config"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DorteRio\bin\Release\DorteRio.exe.config"
                Else
                    Return _AppPath & "\DorteRio.exe.config"
                End If
            Case DalrorioPath.DorteRio_xml
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DorteRio\bin\Debug\DorteRio.xml"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DorteRio\bin\Release\DorteRio.xml"
                Else
                    Return _AppPath & "\DorteRio.xml"
                End If
            Case DalrorioPath.ValraDex_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\ValraDex\bin\Debug\ValraDex.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\ValraDex\bin\Release\ValraDex.exe"
                Else
                    Return _AppPath & "\ValraDex.exe"
                End If
            Case DalrorioPath.ValraDex_config
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\ValraDex\bin\Debug\ValraDex.exe.config"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\ValraDex\bin\Release\ValraDex.exe.config"
                Else
                    Return _AppPath & "\ValraDex.exe.config"
                End If
            Case DalrorioPath.ValraDex_xml
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\ValraDex\bin\Debug\ValraDex.xml"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\ValraDex\bin\Release\ValraDex.xml"
                Else
                    Return _AppPath & "\ValraDex.xml"
                End If
            Case DalrorioPath.DalrorioDeployment_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioDeployment\bin\Debug\DalrorioDeployment.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioDeployment\bin\Release\DalrorioDeployment.exe"
                Else
                    Return _AppPath & "\DalrorioDeployment.exe"
                End If
            Case DalrorioPath.DalrorioDeployment_config
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioDeployment\bin\Debug\DalrorioDeployment.exe.config"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioDeployment\bin\Release\DalrorioDeployment.exe.config"
                Else
                    Return _AppPath & "\DalrorioDeployment.exe.config"
                End If
            Case DalrorioPath.DalrorioDeployment_xml
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioDeployment\bin\Debug\DalrorioDeployment.xml"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioDeployment\bin\Release\DalrorioDeployment.xml"
                Else
                    Return _AppPath & "\DalrorioDeployment.xml"
                End If
            Case DalrorioPath.DalrorioUserUploader_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioUserUploader\bin\Debug\DalrorioUserUploader.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioUserUploader\bin\Release\DalrorioUserUploader.exe"
                Else
                    Return _AppPath & "\DalrorioUserUploader.exe"
                End If
            Case DalrorioPath.DalrorioUserUploader_config
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioUserUploader\bin\Debug\DalrorioUserUploader.exe.config"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioUserUploader\bin\Release\DalrorioUserUploader.exe.config"
                Else
                    Return _AppPath & "\DalrorioUserUploader.exe.config"
                End If
            Case DalrorioPath.DalrorioUserUploader_xml
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioUserUploader\bin\Debug\DalrorioUserUploader.xml"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioUserUploader\bin\Release\DalrorioUserUploader.xml"
                Else
                    Return _AppPath & "\DalrorioUserUploader.xml"
                End If
            ' Outside development this throws instead of returning a path.
            Case DalrorioPath.MicrosoftWindowsAzureStorageClient_dll
                If IsDevelopment Then
                    Return Application.StartupPath & "\Microsoft.WindowsAzure.StorageClient.dll"
                End If
                Throw New Exception("開発環境ではないのでMicrosoftWindowsAzureStorageClient_dllを取得できません")
            Case DalrorioPath.DalrorioCloud_exe
                Dim _AppPath As String = Application.StartupPath
                If Dir(_AppPath, FileAttribute.Directory) = "Debug" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioCloud\bin\Debug\DalrorioCloud.exe"
                ElseIf Dir(_AppPath, FileAttribute.Directory) = "Release" Then
                    Return 指定した階層上のパス(_AppPath, 3) & "\DalrorioCloud\bin\Release\DalrorioCloud.exe"
                Else
                    Return _AppPath & "\DalrorioCloud.exe"
                End If
            Case DalrorioPath.Encrypt_PW
                Return "ENCRYPT_PASSWORD_PLACEHOLDER"
            Case DalrorioPath.QuestionData
                Return GetPath(DalrorioPath.ProductFolder) & "\QuestionData"
            Case DalrorioPath.DalrorioInstallShieldProject
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "DalrorioInstallShieldProject"
            Case DalrorioPath.DalrorioInstallShieldProjectSmall
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "DalrorioInstallShieldProjectSmall"
            Case DalrorioPath.MSIBuilderItems_xml
                Return GetPath(DalrorioPath.ProductFolder) & "\MSIBuilderItems.xml"
            Case DalrorioPath.DalrorioBuilder_msi
                Return GetPath(DalrorioPath.DalrorioInstallShieldProject) & "\Express\CD_ROM\DiskImages\DISK1\DalrorioBuilder.msi"
            Case DalrorioPath.DalrorioBuilder_Small_msi
                Return GetPath(DalrorioPath.DalrorioInstallShieldProjectSmall) & "\Express\CD_ROM\DiskImages\DISK1\DalrorioBuilder.msi"

                'TW
            Case DalrorioPath.DalrorioInstallShieldProject_TW
                Return GetPath(DalrorioPath.ProductFolder) & "\" & "DalrorioInstallShieldProjectTW"
            Case DalrorioPath.MSIBuilderItems_xml_TW
                Return GetPath(DalrorioPath.ProductFolder) & "\MSIBuilderItemsTW.xml"
            Case DalrorioPath.DalrorioBuilder_msi_TW
                Return GetPath(DalrorioPath.DalrorioInstallShieldProject_TW) & "\Express\CD_ROM\DiskImages\DISK1\DalrorioBuilder.msi"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Packs a date into a Version as Year.Month.Day.Revision, where the revision is HHmmss read as
    ''' an integer, so leading zeros vanish: 09:07:03 gives revision 90703. Nothing gives 0.0.0.0.
    ''' The value passes through its string form first, which drops fractional seconds.
    ''' </summary>
    Public Shared Function 日付をバージョンに変換(ByVal 日付 As Date?) As Version

        If 日付 Is Nothing Then Return New Version(0, 0, 0, 0)
        Dim DateValue = Date.Parse(CType(日付.Value, String))
        Return New Version(DateValue.Year, DateValue.Month, DateValue.Day, Integer.Parse(Format(DateValue, "HHmmss")))
    End Function

    Public Shared Function バージョンを日付に変換(ByVal バージョン As String) As Date?

        Try
            ' The version is split on periods and needs at least four parts; with fewer, the index
            ' throws and the catch returns Nothing. The date part is rebuilt as "Y/M/D " for
            ' Date.Parse, which reads it with the current culture.
            Dim spVersion = バージョン.Split(".")
            Dim DateString As String = spVersion(0) & "/" & spVersion(1) & "/" & spVersion(2) & " "
            ' Because of PadLeft, any revision of up to six digits arrives with length 6 and takes
            ' the first branch: 90703 becomes 090703 and reads as 09:07:03. Only a revision longer
            ' than six digits reaches Case Else and gives Nothing.
            Dim TimeString As String = spVersion(3).PadLeft(6, "0"c)
            ' Six digits are HHmmss, five are Hmmss, and four mean hour 0 with mmss. Shorter
            ' revisions are padded with leading zeros first. Any parse failure gives Nothing.
            Select Case TimeString.Length
                Case 6
                    DateString &= TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2) & ":" & TimeString.Substring(4, 2)
                Case 5
                    DateString &= TimeString.Substring(0, 1) & ":" & TimeString.Substring(1, 2) & ":" & TimeString.Substring(3, 2)
                Case 4
                    DateString &= "00" & ":" & TimeString.Substring(0, 2) & ":" & TimeString.Substring(2, 2)
                Case Else
                    Return Nothing
            End Select
            Return Date.Parse(DateString)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    Public Shared Function GetPersonalSubjectDataDirectory(ByVal SubjectID As String) As String
        Return GetDirectory(GetPath(DalrorioPath.AdminData) & "\" & SubjectID)
    End Function

    ''' <summary>
    ''' Dir returns an empty string when the folder is missing, and MkDir then creates it. The path
    ''' is returned unchanged either way, so callers can use the call inline.
    ''' </summary>
    Public Shared Function GetDirectory(ByVal Directory As String) As String
        If Dir(Directory, FileAttribute.Directory) = "" Then
            MkDir(Directory)
        End If
        Return Directory
    End Function


#Region " レジストリ "

    ''' <summary>
    ''' Selects one of four keys: the CurrentUser key Software\Dalrorio\&lt;ProductName&gt;, two
    ''' sibling keys whose names append Remain or Staff directly to the product name (they are not
    ''' child keys), and the LocalMachine equivalent of the first. A missing key makes OpenSubKey
    ''' return Nothing, the GetValue call then throws, and the catch returns the default, as happens
    ''' for a missing value.
    ''' </summary>
    Public Shared Function GetRegistry(ByVal サブキー区分 As サブキー区分, ByVal レジストリ名 As String, Optional ByVal 既定値 As Object = "Not Found") As Object
        Try
            Select Case サブキー区分
                Case IxleTia.サブキー区分.CurrentUser_Dalrorio
                    Return Registry.CurrentUser.OpenSubKey("Software\Dalrorio\" & ProductName).GetValue(レジストリ名, 既定値)
                Case IxleTia.サブキー区分.CurrentUser_Dalrorio_Remain
                    Return Registry.CurrentUser.OpenSubKey("Software\Dalrorio\" & ProductName & "Remain").GetValue(レジストリ名, 既定値)
                Case IxleTia.サブキー区分.CurrentUser_Staff
                    Return Registry.CurrentUser.OpenSubKey("Software\Dalrorio\" & ProductName & "Staff").GetValue(レジストリ名, 既定値)
                Case IxleTia.サブキー区分.LocalMachine_Dalrorio
                    Return Registry.LocalMachine.OpenSubKey("SOFTWARE\Dalrorio\" & ProductName).GetValue(レジストリ名, 既定値)
                Case Else
                    Return 既定値
            End Select
        Catch ex As Exception
            Return 既定値
        End Try
    End Function

    ''' <summary>
    ''' CreateSubKey opens the key or creates it, so the first write needs no setup. SetValue stores
    ''' Integer values as DWORD and other non-string values, such as Boolean, as their ToString
    ''' text; Boolean settings therefore come back as "True"/"False" strings that the getters
    ''' convert. Unlike GetRegistry, nothing is caught here, and writing under LocalMachine usually
    ''' needs administrator rights.
    ''' </summary>
    Public Shared Sub SetRegistry(ByVal サブキー区分 As サブキー区分, ByVal レジストリ名 As String, ByVal 値 As Object)
        Select Case サブキー区分
            Case IxleTia.サブキー区分.CurrentUser_Dalrorio

                Registry.CurrentUser.CreateSubKey("Software\Dalrorio\" & ProductName).SetValue(レジストリ名, 値)

            Case IxleTia.サブキー区分.CurrentUser_Dalrorio_Remain

                Registry.CurrentUser.CreateSubKey("Software\Dalrorio\" & ProductName & "Remain").SetValue(レジストリ名, 値)

            Case IxleTia.サブキー区分.CurrentUser_Staff

                Registry.CurrentUser.CreateSubKey("Software\Dalrorio\" & ProductName & "Staff").SetValue(レジストリ名, 値)

            Case IxleTia.サブキー区分.LocalMachine_Dalrorio

                Registry.LocalMachine.CreateSubKey("SOFTWARE\Dalrorio\" & ProductName).SetValue(レジストリ名, 値)

        End Select
    End Sub

    ''' <summary>
    ''' DeleteValue with False ignores a missing value. A missing key, however, makes OpenSubKey
    ''' return Nothing and the call throws, and nothing is caught here.
    ''' </summary>
    Public Shared Sub DeleteRegistry(ByVal サブキー区分 As サブキー区分, ByVal レジストリ名 As String)
        Select Case サブキー区分
            Case IxleTia.サブキー区分.CurrentUser_Dalrorio
                Registry.CurrentUser.OpenSubKey("Software\Dalrorio\" & ProductName, True).DeleteValue(レジストリ名, False)
            Case IxleTia.サブキー区分.CurrentUser_Dalrorio_Remain
                Registry.CurrentUser.OpenSubKey("Software\Dalrorio\" & ProductName & "Remain", True).DeleteValue(レジストリ名, False)
            Case IxleTia.サブキー区分.CurrentUser_Staff
                Registry.CurrentUser.OpenSubKey("Software\Dalrorio\" & ProductName & "Staff", True).DeleteValue(レジストリ名, False)
            Case IxleTia.サブキー区分.LocalMachine_Dalrorio
                Registry.LocalMachine.OpenSubKey("SOFTWARE\Dalrorio\" & ProductName, True).DeleteValue(レジストリ名, False)
        End Select
    End Sub

    ''' <summary>
    ''' Reads a setting stored through the premium-system service, retrying on service errors. A
    ''' missing entry returns the default.
    ''' </summary>
    Public Shared Function GetRegistryCloud(ByVal サブキー区分 As サブキー区分Cloud, ByVal レジストリ名 As String, Optional ByVal 既定値 As String = "Not Found") As String

        Dim SCR As New ServiceClientRun
        While True
            Try
                Dim レジストリ As psService.レジストリ =
                    SCR.RunFunc2(Of String, String, psService.レジストリ) _
                    (AddressOf psApp.Service.Getレジストリ,
                     サブキー区分.ToString, レジストリ名, "レジストリを取得しています")
                If レジストリ Is Nothing Then
                    Return 既定値
                Else
                    Return レジストリ.値
                End If
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        End While

    End Function

    ''' <summary>
    ''' Works as an upsert: it fetches the entry, adds it when absent, and otherwise updates its
    ''' value. A new waiting form is shown for each attempt and closed on success and on both error
    ''' paths, so a retried call shows a fresh form each time.
    ''' </summary>
    Public Shared Sub SetRegistryCloud(ByVal サブキー区分 As サブキー区分Cloud, ByVal レジストリ名 As String, ByVal 値 As String)

        Dim SCR As New ServiceClientRun
        While True
            Dim WF As New WaitingForm("レジストリを設定しています")
            Try
                WF.Show()
                WF.Refresh()
                Dim レジストリ As psService.レジストリ =
                    SCR.RunFunc2(Of String, String, psService.レジストリ) _
                    (AddressOf psApp.Service.Getレジストリ,
                     サブキー区分.ToString, レジストリ名, "")
                If レジストリ Is Nothing Then
                    レジストリ = New psService.レジストリ With {.サブキー区分 = サブキー区分.ToString, .レジストリ名 = レジストリ名, .値 = 値}
                    SCR.RunFunc1(Of psService.レジストリ, psService.レジストリ) _
                    (AddressOf psApp.Service.Addレジストリ, レジストリ, "")
                Else
                    レジストリ.値 = 値
                    SCR.RunSub1(Of psService.レジストリ) _
                    (AddressOf psApp.Service.Updateレジストリ, レジストリ, "")
                End If
                WF.Close()
                Exit While
            Catch ex As ServiceClientRunException
                WF.Close()
            Catch ex As Exception
                WF.Close()
                Throw ex
            End Try
        End While

    End Sub

    ''' <summary>
    ''' Deletes the entry through the service, using the same retry loop.
    ''' </summary>
    Public Shared Sub DeleteRegistryCloud(ByVal サブキー区分 As サブキー区分Cloud, ByVal レジストリ名 As String)

        Dim SCR As New ServiceClientRun
        While True
            Try
                SCR.RunSub2(Of String, String) _
                   (AddressOf psApp.Service.Deleteレジストリ,
                    サブキー区分.ToString, レジストリ名, "レジストリを削除しています")
                Exit While
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        End While

    End Sub

#End Region

    ''' <summary>
    ''' Splits seconds into hours, minutes and seconds, each padded to two digits. For example, 3725
    ''' gives 01:02:05. Hours are not capped, so 360000 seconds gives 100:00:00.
    ''' </summary>
    Public Shared Function 経過時間の文字列表現(ByVal 経過時間 As Integer) As String
        Dim 秒, 分, 時間 As Integer
        秒 = 経過時間 Mod 60
        時間 = Int(Int(経過時間 / 60) / 60)
        分 = (Int(経過時間 / 60)) Mod 60
        Return Format(時間, "00") & ":" & Format(分, "00") & ":" & Format(秒, "00")
    End Function

    ''' <summary>
    ''' The default culture gets the HH:mm:ss form. Any other culture (only zh-TW is recognised)
    ''' gets unit text: 45 gives 45秒, 125 gives 2分5秒, and 3725 gives 1時間2分5秒.
    ''' </summary>
    Public Shared Function 経過時間の文字列表現_日本語(ByVal 経過時間 As Integer) As String
        If Dalrorio.現在のカルチャ区分 = カルチャ区分.既定値 Then
            Return 経過時間の文字列表現(経過時間)
        Else
            Select Case 経過時間
                Case Is < 60
                    Return 経過時間 Mod 60 & "秒"
                Case Is < 3600
                    Return Int(経過時間 / 60) & "分" & 経過時間 Mod 60 & "秒"
                Case Else
                    Return Int(経過時間 / 3600) & "時間" & Int((経過時間 Mod 3600) / 60) & "分" & (経過時間 Mod 3600) Mod 60 & "秒"
            End Select
        End If
    End Function

    Public Shared Sub フォルダを根こそぎ削除(ByVal dirInfo As IO.DirectoryInfo)
        CommonCode.フォルダを根こそぎ削除(dirInfo)
    End Sub

    Public Shared Sub RemoveReadonlyAttribute(ByVal dirInfo As DirectoryInfo)
        CommonCode.RemoveReadonlyAttribute(dirInfo)
    End Sub

    ''' <summary>
    ''' Writes one text file per error into the ErrorLog folder and caps the folder at 10000 files.
    ''' With 10003 files present, 10003 - 10000 + 1 = 4 are deleted, in the order Directory.GetFiles
    ''' returns them, leaving room for the new file. The file name combines the current subject ID
    ''' (or NoneSubject), a timestamp down to ten-thousandths of a second, and the first 10
    ''' characters of the error info.
    ''' </summary>
    Public Shared Sub エラーを記録する(ByVal ex As Exception, Optional エラー情報 As String = "")
        Dim エラーを記録する数 As Integer = 10000
        Dim DeleteCount As Integer
        Dim text As String
        Dim filenames As String() = Directory.GetFiles(GetPath(DalrorioPath.ErrorLog))
        If ex Is Nothing Then
            text = GetResourceString("r161122152301729", "IxleTia.LocalizeResourceString") & "：" & エラー情報 & vbCrLf
            text &= GetResourceString("r161120113550615", "IxleTia.LocalizeResourceString") & "：" & Now.ToLongDateString() & vbCrLf &
                    GetResourceString("r161118161217877", "IxleTia.LocalizeResourceString") & "：" & 科目?.科目ID & vbCrLf
            text &= "メッセージ：Exception is Nothing"
        Else
            text = GetResourceString("r161122152301729", "IxleTia.LocalizeResourceString") & "：" & エラー情報 & vbCrLf
            text &= GetResourceString("r161120113550615", "IxleTia.LocalizeResourceString") & "：" & Now.ToLongDateString() & vbCrLf &
                    GetResourceString("r161118161217877", "IxleTia.LocalizeResourceString") & "：" & 科目?.科目ID & vbCrLf
            text &= "メッセージ：" & ex.Message & vbCrLf & "ソース：" & ex.Source & vbCrLf & ex.StackTrace
        End If
        If filenames.Length >= エラーを記録する数 Then
            DeleteCount = filenames.Length - エラーを記録する数 + 1
            For i As Integer = 0 To DeleteCount - 1 Step 1
                Kill(filenames(i))
            Next
        End If
        テキストファイルに書き込み(text,
                            GetPath(DalrorioPath.ErrorLog) & "\" & NothingToAnyValue(Of String)(科目?.科目ID, "NoneSubject") & "." & Format(Now, "yyMMdd.HHmmss.ffff") & "." & Left(エラー情報, 10) & ".txt")
    End Sub

    ''' <summary>
    ''' Maps exact names only; anything else, including different casing, throws ArgumentException.
    ''' </summary>
    Public Shared Function Getアプリケーション区分(ByVal アプリケーション区分名 As String) As アプリケーション区分
        Select Case アプリケーション区分名
            Case "Excel" : Return アプリケーション区分.Excel
            Case "Word" : Return アプリケーション区分.Word
            Case "PowerPoint" : Return アプリケーション区分.PowerPoint
            Case "Access" : Return アプリケーション区分.Access
            Case "シミュレーション" : Return アプリケーション区分.シミュレーション
            Case Else : Throw New ArgumentException("このアプリケーション区分名が存在しません")
        End Select
    End Function

    ''' <summary>
    ''' List-view variant: white on the left and the first base color on the right, with the same
    ''' band layout as the banner.
    ''' </summary>
    Public Shared Function GetBitmapListView(ByVal Width As Integer, ByVal Height As Integer, Optional ByVal ColorBWidth As Integer = 400) As Bitmap
        Return GetBitmapBanner(Width, Height, ColorBWidth, Color.White, DalrorioSettings.BaseColor1)
    End Function

    Public Shared Function GetBitmapBanner(ByVal Width As Integer, ByVal Height As Integer, Optional ByVal ColorBWidth As Integer = 400) As Bitmap
        Return GetBitmapBanner(Width, Height, ColorBWidth, DalrorioSettings.BaseColor2, DalrorioSettings.BaseColor3)
    End Function

    ''' <summary>
    ''' Draws two vertical bands pixel by pixel: columns 0 to A get ColorA and the rest get ColorB,
    ''' where A = Width - ColorBWidth. For Width 1000 and ColorBWidth 400, columns 0-600 (601
    ''' pixels) are ColorA and columns 601-999 are ColorB. When Width is below ColorBWidth, A is 0
    ''' and only column 0 gets ColorA.
    ''' </summary>
    Private Shared Function GetBitmapBanner(ByVal Width As Integer, ByVal Height As Integer, ByVal ColorBWidth As Integer, ByVal ColorA As Color, ByVal ColorB As Color) As Bitmap
        Dim B As Integer = ColorBWidth
        Dim A As Integer
        If Width >= B Then
            A = Width - B
        Else
            A = 0
            B = Width
        End If

        Dim Bitmap As New Bitmap(Width, Height)
        Dim x, y As Integer
        For x = 0 To (Bitmap.Width - 1) Step 1
            For y = 0 To (Bitmap.Height - 1) Step 1
                If x >= 0 And x <= A Then
                    Bitmap.SetPixel(x, y, ColorA)
                Else
                    Bitmap.SetPixel(x, y, ColorB)
                End If
            Next
        Next
        Return Bitmap
    End Function

    ''' <summary>
    ''' Draws three vertical bands. The right-hand widths B and C are 100 and 200 when the bitmap is
    ''' wider than 600 pixels, otherwise 50 and 100. Width 800 gives A = 500: columns 0-500 take the
    ''' first color, 501-600 the second, and the rest the third. Narrow widths shrink bands from the
    ''' left: width 120 gives A = 0 and B = 20, and width 80 gives A = B = 0, so only column 0 takes
    ''' the first color.
    ''' </summary>
    Public Shared Function GetBitmapBannerDalrorio10(ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        Dim A, B, C As Integer
        If Width > 600 Then
            B = 100
            C = 200
        Else
            B = 50
            C = 100
        End If

        If Width > B + C Then
            A = Width - B - C
        ElseIf Width > C Then
            A = 0
            B = Width - C
        Else
            A = 0
            B = 0
            C = Width
        End If

        Dim Bitmap As New Bitmap(Width, Height)
        Dim x, y As Integer
        For x = 0 To (Bitmap.Width - 1) Step 1
            For y = 0 To (Bitmap.Height - 1) Step 1
                If x >= 0 And x <= A Then
                    Bitmap.SetPixel(x, y, Color.FromArgb(255, 182, 60))
                ElseIf x > A And x <= A + B Then
                    Bitmap.SetPixel(x, y, Color.FromArgb(251, 101, 45))
                Else
                    Bitmap.SetPixel(x, y, Color.FromArgb(251, 66, 4))
                End If
            Next
        Next
        Return Bitmap
    End Function

    ''' <summary>
    ''' Async counterpart of GetRegistryCloud with the same retry rule; the caller's thread is not
    ''' blocked while the service call is awaited.
    ''' </summary>
    Public Shared Async Function GetRegistryCloudAsync(ByVal サブキー区分 As サブキー区分Cloud, ByVal レジストリ名 As String, Optional ByVal 既定値 As String = "Not Found") As Task(Of String)

        Dim SCR As New ServiceClientRun
        While True
            Try
                Dim レジストリ As psService.レジストリ =
                    Await SCR.RunFunc2Async(Of String, String, psService.レジストリ) _
                    (AddressOf psApp.Service.GetレジストリAsync,
                     サブキー区分.ToString, レジストリ名, "レジストリを取得しています")
                If レジストリ Is Nothing Then
                    Return 既定値
                Else
                    Return レジストリ.値
                End If
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        End While

    End Function

    ''' <summary>
    ''' Async counterpart of SetRegistryCloud, with the same upsert and the same waiting form for
    ''' each attempt.
    ''' </summary>
    Public Shared Async Function SetRegistryCloudAsync(ByVal サブキー区分 As サブキー区分Cloud, ByVal レジストリ名 As String, ByVal 値 As String) As Task

        Dim SCR As New ServiceClientRun
        While True
            Dim WF As New WaitingForm("レジストリを設定しています")
            Try
                WF.Show()
                WF.Refresh()
                Dim レジストリ As psService.レジストリ =
                    Await SCR.RunFunc2Async(Of String, String, psService.レジストリ) _
                    (AddressOf psApp.Service.GetレジストリAsync,
                     サブキー区分.ToString, レジストリ名, "")
                If レジストリ Is Nothing Then
                    レジストリ = New psService.レジストリ With {.サブキー区分 = サブキー区分.ToString, .レジストリ名 = レジストリ名, .値 = 値}
                    Await SCR.RunFunc1Async(Of psService.レジストリ, psService.レジストリ) _
                    (AddressOf psApp.Service.AddレジストリAsync, レジストリ, "")
                Else
                    レジストリ.値 = 値
                    Await SCR.RunSub1Async(Of psService.レジストリ) _
                    (AddressOf psApp.Service.UpdateレジストリAsync, レジストリ, "")
                End If
                WF.Close()
                Exit While
            Catch ex As ServiceClientRunException
                WF.Close()
            Catch ex As Exception
                WF.Close()
                Throw ex
            End Try
        End While

    End Function

    ''' <summary>
    ''' Async counterpart of DeleteRegistryCloud, using the same retry loop.
    ''' </summary>
    Public Shared Async Function DeleteRegistryCloudAsync(ByVal サブキー区分 As サブキー区分Cloud, ByVal レジストリ名 As String) As Task

        Dim SCR As New ServiceClientRun
        While True
            Try
                Await SCR.RunFunc2Async(Of String, String, psService.レジストリ) _
                   (AddressOf psApp.Service.DeleteレジストリAsync,
                    サブキー区分.ToString, レジストリ名, "レジストリを削除しています")
                Exit While
            Catch ex As ServiceClientRunException
            Catch ex As Exception
                Throw ex
            End Try
        End While

    End Function

    Private Delegate Function ThreadMethodDelegate() As Object



End Class
