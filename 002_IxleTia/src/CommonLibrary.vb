Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.IO.Compression
Imports System.Web
Imports System.Security.Cryptography



''' <summary>
''' Enum DalrorioPath
''' ナレロにおける対応パス
''' </summary>
<Serializable> _
Public Enum DalrorioPath
    '・an+,管理テストxmlファイルパス
    AdminData
    '・管理科目用xml格納パス
    AdminSubjectData
    '・既定のフォルダ
    既定のフォルダ
    '・DBパスワード
    DB_PW
    '・オフライン認証
    OfflineAct
    '・オフライン認証パスワード
    OfflineAct_PW
    '・正解wavファイル
    正解wav
    '・不正解wavファイル
    不正解wav
    '・習熟度アップサウンド
    習熟度アップサウンド
    '・習熟度ダウンサウンド
    習熟度ダウンサウンド
    '・スペシャルサウンド
    スペシャルサウンド
    'CommonFolder
    CommonData
    'Demo
    Demo
    'DemoWebPages
    DemoWebPages
    'Guide
    Guide
    'Resource
    Resource
    'ResourceCorrect
    ResourceCorrect
    'Simulation
    Simulation
    'SimulationCloud
    SimulationCloud
    'Targetdir
    Targetdir
    'Dalrorio.exe
    Dalrorio_exe
    '・ナレロ管理人モジュール.exe
    DorteRio_exe
    '・ナレロ管理人モジュール設定ファイル
    DorteRio_config
    '・ナレロ管理人モジュールxml_ファイル
    DorteRio_xml
    ''' ナレロ更新モジュール.exe
    ValraDex_exe
    '・ナレロ更新モジュール設定ファイル
    ValraDex_config
    '・ナレロ更新モジュールxml_ファイル
    ValraDex_xml
    '・暗号化キーファイル
    Encrypt_PW
    'LearningItems
    LearningItems
    'エラーログ保存場所
    ErrorLog
    '作成者コメント
    StaffComment
    ' インストラクション(メンション)
    Instruction
    '現在の開発中フォルダ
    DevelopmentFolder
    '製品利用中のフォルダ
    ProductFolder
    'DalrorioCloud.exe
    DalrorioCloud_exe
    'ローカルクラウドソフト用のセキュリティキー
    psDownloadFiles
    'テストログ用
    TestLog
    '管理者ツールのデータ保存用
    AdministratorToolData
    'サポートツールのデータ保存用
    SupportToolData
    'ナレロユーザーアップローダー
    DalrorioUserUploader_exe
    'ナレロユーザーアップローダー設定ファイル
    DalrorioUserUploader_config
    'ナレロユーザーアップローダーxml_ファイル
    DalrorioUserUploader_xml
    'UploadData
    UploadData
    'QuestionData
    QuestionData
    'サーバー同期保存用
    SyncTime
    'MicrosoftWindowsAzureStorageClient.dll
    MicrosoftWindowsAzureStorageClient_dll
    ' ナレロ製品群ベースディレクトリ
    DalrorioProducts
    'ナレロシミュレーションツール
    DalrorioSimulationTool_exe
    'ナレロインストールシールドプロジェクト
    DalrorioInstallShieldProject
    'ナレロインストールシールドプロジェクト
    DalrorioInstallShieldProjectSmall
    'インストールシールドに必要な参照ファイル群
    MSIBuilderItems_xml
    'インストールシールドにより作成された
    DalrorioBuilder_msi
    'インストールシールドにより作成された
    DalrorioBuilder_Small_msi
    'インストールシールドプロジェクト_繁体字
    DalrorioInstallShieldProject_TW
    'インストールシールドに必要な参照ファイル群_繁体字
    MSIBuilderItems_xml_TW
    'インストールシールドにより作成された_繁体字
    DalrorioBuilder_msi_TW
    'ユーザーアップロードログ
    UserUploadLog
    'Guide_From_Mht_To_Htm
    GuideFromMhtToHtm
    'Instruction_From_Mht_To_Htm
    InstructionFromMhtToHtm
    'ローカライズリソースファイル
    LocalizeResources
    'プロジェクトフォルダ内のローカライズリソースファイル
    LocalizeResourcesInProject
    'フィードバック画像ファイル
    FeedbackImages
    'セットアップビルダー用テンプレートファイル
    SetupBuilderTemplates
    'Xml判定検査
    Xml判定検査
    'Xml比較ファイル用
    Xml比較ファイル
    '完成例ファイル用
    CompletionExample
    'スクールビルダーテンプレートファイル保存用
    SchoolBuilderTemplates
    '・ナレロimm
    DalrorioDeployment_exe
    '・ナレロimm設定ファイル
    DalrorioDeployment_config
    '・ナレロimmxml_ファイル
    DalrorioDeployment_xml
    'SubjectData
    SubjectData
    '・参考文献リソースファイル
    [References]
    'DigitalLicenceCard
    DigitalLicenceCard
    'SharedSubjects
    SharedSubjects
End Enum
''' <summary>
''' Enum InstallType
''' </summary>
<Serializable> _
Public Enum InstallType
    ''' <summary>
    ''' Members take implicit values 0 to 3 in declaration order. The type is Serializable, so
    ''' inserting or reordering members can change what values that were already stored mean.
    ''' </summary>
    MediaInstall
    ServicePack
    Deployment
    ProgramOnly
End Enum

''' <summary>
''' The two members take values 0 and 1 in declaration order.
''' </summary>
Public Enum RefreshType
    GetFromService
    FindFromCollection
End Enum

''' <summary>
''' Implicit values 0 to 3 follow declaration order, so new members belong at the end.
''' </summary>
Public Enum Officeバージョン適合詳細区分
    旧バージョン
    新バージョン
    適合
    不適合
End Enum

''' <summary>
''' Unknown is -1, so OfficeXP starts at 0 and Office2016 is 5. Ordered comparisons between
''' versions rely on this ascending sequence.
''' </summary>
Public Enum OfficeVersion
    '対応外バージョン
    Unknown = -1
    'OfficeXPか？
    OfficeXP
    'Office2003か？
    Office2003
    'Office2007か？
    Office2007
    'Office2010か？
    Office2010
    'Office2013か？
    Office2013
    'Office2016か？
    Office2016
    ''' <summary>
    ''' The explicit 10 leaves 6 to 9 free, so a release added after Office2016 without its own
    ''' value gets 6 and still sorts below Office365. UnknownLatestVersion at 999 sorts above
    ''' every named version.
    ''' </summary>
    Office365 = 10
    '最新以降のバージョン
    UnknownLatestVersion = 999
End Enum

''' <summary>
''' Names are all lowercase because Azure Storage container names allow only lowercase letters,
''' digits and hyphens. Keep new members in that form if their names are used as container
''' names.
''' </summary>
Public Enum DalrorioCloudContainerType
    programfiles
    commondata
    learningitems
    demo
    guide
    resource
    simulation
    instruction
    completionexample
    questiondata
    resourcecorrect
    sharedsubjects
    manual
End Enum
