Imports System.ServiceModel
Imports System.Runtime.Serialization
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text
Imports System.Data
Imports System.Xml
Imports Microsoft.WindowsAzure
Imports Microsoft.WindowsAzure.StorageClient

''' <summary>
''' Works as the entry point and shared toolkit of an installer and updater. Main picks an install
''' type from a developer test dialog, from command-line arguments or from InstallSettings.xml, then
''' hands control to Install, Update, UpdateRestart, UpdateProgram, UpdateProgramRestart or
''' Uninstall with a manual, automatic or semi-automatic update mode. GetTargetPath and
''' GetSourcePath resolve every destination and package path from shared state: the test flag, the
''' TestSource and TestTarget folders Main stores, whether the executable runs from a Debug or
''' Release folder, and the shared InstallType setting. The remaining helpers cover registry access,
''' DataContract XML files for sync times and the install log, blob storage download and listing,
''' zip extraction with a progress form, recursive folder copy and delete, and file encryption.
''' </summary>
Module UpdateSystemModule

    ''' <summary>
    ''' Filled only by Main's test branch and read back by GetSourcePath and GetTargetPath while
    ''' TestMode is True.
    ''' </summary>
    Private TestSource As String
    Private TestTarget As String

    Public Const NID As String = "YOUR_ID"
    Public Const NPWD As String = "YOUR_PASSWORD"

    ''' <summary>
    ''' Backs TestMode. When it is True, GetTargetPath returns TestTarget and GetSourcePath builds
    ''' paths under TestSource instead of the registry or the startup folder.
    ''' </summary>
    Private m_TestMode As Boolean = False
    Private ReadOnly Property TestMode As Boolean
        Get
            Return m_TestMode
        End Get
    End Property

    ''' <summary>
    ''' Stores the chosen install type in CmdArg_InstallType before dispatching, so the called
    ''' routines can read it. Every exception from any branch ends in a message box instead of
    ''' propagating.
    ''' </summary>
    Public Sub Main(CmdArgs As String())
        Try

            ' Both conditions must hold: the executable must run from a Debug or Release folder,
            ' and the test flag must be set.
            If IsDevelopment AndAlso TestMode Then
                '読み込み
                Dim FBDlg As New FolderBrowserDialog
                FBDlg.ShowNewFolderButton = False
                FBDlg.Description = "ソースが含まれているパッケージフォルダを指定してください"
                ' The last folder picked is kept under the current user's hive, in a key built
                ' from the product name. On the first run the dialog starts in the user's
                ' Documents folder.
                FBDlg.SelectedPath = レジストリ読み込み("Software\Dalrorio\" & ProductName & "Staff", "DalrorioUpdateSysteTestSource", Environment.GetFolderPath(Environment.SpecialFolder.Personal), レジストリ種別.CurrentUser)

                If FBDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                    レジストリ書き込み("Software\Dalrorio\" & ProductName & "Staff", "DalrorioUpdateSysteTestSource", FBDlg.SelectedPath, レジストリ種別.CurrentUser)
                    TestSource = FBDlg.SelectedPath

                    ' Reads the package's own InstallSettings.xml. A missing file or a missing key
                    ' yields "Update", which sends Main to the Update branch.
                    Dalrorio.CmdArg_InstallType = インストールの設定を読み込む(TestSource & "\InstallSettings.xml", InstallSettingsProperty.InstallType)

                    If Dalrorio.CmdArg_InstallType = "ServicePack" Then
                        Select Case MsgBox("このテストはサービスパックです。ターゲットをレジストリから読み込みますか？", MsgBoxStyle.YesNoCancel)
                            Case MsgBoxResult.Yes
                                ' The stored Target value ends with a separator. Left drops that
                                ' last character, so a stored "C:\App\" becomes "C:\App".
                                Dim str As String = CStr(レジストリ読み込み("SOFTWARE\Dalrorio\" & Dalrorio.ProductName, "Target", ""))
                                TestTarget = Left(str, str.Length - 1)
                            ' Leaves TestTarget empty, so the block below asks for the target
                            ' folder with a dialog.
                            Case MsgBoxResult.No
                                '何もしなくてOK

                            Case MsgBoxResult.Cancel
                                Return
                        End Select
                    End If

                    ' Reached for every install type except a service pack whose target was taken
                    ' from the registry.
                    If TestTarget = "" Then
                        Dim FBDlg2 As New FolderBrowserDialog
                        FBDlg2.ShowNewFolderButton = True
                        FBDlg2.Description = "インストールするフォルダを指定してください"
                        FBDlg2.SelectedPath = レジストリ読み込み("Software\Dalrorio\" & ProductName & "Staff", "DalrorioUpdateSysteTestTarget", Environment.GetFolderPath(Environment.SpecialFolder.Personal), レジストリ種別.CurrentUser)

                        If FBDlg2.ShowDialog = Windows.Forms.DialogResult.OK Then
                            レジストリ書き込み("Software\Dalrorio\" & ProductName & "Staff", "DalrorioUpdateSysteTestTarget", FBDlg2.SelectedPath, レジストリ種別.CurrentUser)
                            TestTarget = FBDlg2.SelectedPath
                        Else
                            Return
                        End If
                    End If
                Else
                    ' Cancelling the source folder dialog ends Main before any install or update
                    ' runs.
                    Return
                End If
            Else


                ' With no arguments, the install type comes from InstallSettings.xml next to the
                ' executable. CmdArg_IsFirstInstall is left unchanged.
                If CmdArgs Is Nothing OrElse CmdArgs.Length = 0 Then
                    'CmdArgsがない場合は、設定ファイルからインストールの種類を読み込む
                    Dalrorio.CmdArg_InstallType = インストールの設定を読み込む(Application.StartupPath & "\InstallSettings.xml", InstallSettingsProperty.InstallType)
                Else
                    ' With exactly one argument, only the install type is set. The first-install
                    ' flag keeps whatever value it already had.
                    If CmdArgs.Length = 1 Then
                        Dalrorio.CmdArg_InstallType = CmdArgs(0)
                    Else
                        Dalrorio.CmdArg_InstallType = CmdArgs(0)

                        ' Only the literal "Maintenance" clears the first-install flag. For the
                        ' restart types the second argument also carries UpdateRestart's
                        ' parameter, and any such value falls into Case Else and sets the flag to
                        ' True.
                        Select Case CmdArgs(1)
                            Case "Install"
                                Dalrorio.CmdArg_IsFirstInstall = True
                            Case "Maintenance"
                                Dalrorio.CmdArg_IsFirstInstall = False
                            Case Else
                                Dalrorio.CmdArg_IsFirstInstall = True
                        End Select

                    End If
                End If
            End If

            ' Each update family maps to a mode by prefix: none for manual, "Auto" for 自動 and
            ' "SemiAuto" for 準自動. The *Restart types read CmdArgs(1), so they need at least two
            ' arguments. With fewer, the exception is caught below and shown as a message.
            Select Case Dalrorio.CmdArg_InstallType
                Case "MediaInstall", "ServicePack", "ProgramOnly"
                    Install.Install() '初回インストールおよびサービスパック用

                Case "Update"
                    Update.Update(自動アップデート区分.無効)

                Case "UpdateRestart"
                    UpdateRestart(CmdArgs(1), 自動アップデート区分.無効)

                Case "UpdateProgram"
                    UpdateProgram(自動アップデート区分.無効)

                Case "UpdateProgramRestart"
                    UpdateProgramRestart(CmdArgs(1), 自動アップデート区分.無効)

                Case "AutoUpdate"
                    Update.Update(自動アップデート区分.自動)

                Case "AutoUpdateRestart"
                    UpdateRestart(CmdArgs(1), 自動アップデート区分.自動)

                Case "AutoUpdateProgram"
                    UpdateProgram(自動アップデート区分.自動)

                Case "AutoUpdateProgramRestart"
                    UpdateProgramRestart(CmdArgs(1), 自動アップデート区分.自動)

                Case "SemiAutoUpdate"
                    Update.Update(自動アップデート区分.準自動)

                Case "SemiAutoUpdateRestart"
                    UpdateRestart(CmdArgs(1), 自動アップデート区分.準自動)

                Case "SemiAutoUpdateProgram"
                    UpdateProgram(自動アップデート区分.準自動)

                Case "SemiAutoUpdateProgramRestart"
                    UpdateProgramRestart(CmdArgs(1), 自動アップデート区分.準自動)

                Case "Uninstall"
                    Uninstall.Uninstall()

                ' An unrecognized type behaves exactly like "Update".
                Case Else
                    Update.Update(自動アップデート区分.無効)
            End Select

        Catch ex As Exception
            ' SystemModal keeps the error box above other windows, because the installer may have
            ' no form of its own open.
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
        End Try
    End Sub

    ''' <summary>
    ''' Declared without a type, so the counter is an Object holding an Integer. Each Checker call
    ''' shows the current count and then increments it: 1, then 2, then 3.
    ''' </summary>
    Private m_CheckCounter = 1
    Public Sub Checker()
        MsgBox(m_CheckCounter)
        m_CheckCounter += 1
    End Sub

    ''' <summary>
    ''' Selects both the dictionary key and the fallback value used by インストールの設定を読み込む.
    ''' </summary>
    Public Enum InstallSettingsProperty
        InstallType
        SilentInstall
    End Enum

    ''' <summary>
    ''' The settings file is a Dictionary(Of String, String) saved with DataContractSerializer.
    ''' InstallType falls back to "Update" and SilentInstall to "False" when the file or the key is
    ''' missing. An unknown property value leaves the key and the default as "".
    ''' </summary>
    Public Function インストールの設定を読み込む(InstallSettings_xml As String, プロパティ As InstallSettingsProperty) As String
        Dim idx As String = ""
        Dim DefaultResult As String = ""
        Select Case プロパティ
            Case InstallSettingsProperty.InstallType
                idx = "InstallType"
                DefaultResult = "Update"
            Case InstallSettingsProperty.SilentInstall
                idx = "SilentInstall"
                DefaultResult = "False"
        End Select

        Dim result As String = ""
        If System.IO.File.Exists(InstallSettings_xml) Then
            Dim dic As Dictionary(Of String, String) = DataContract非シリアル化(Of Dictionary(Of String, String))(InstallSettings_xml)
            result = GetItemFromDictionary(dic, idx, DefaultResult) '誰かが変なことをしたときに、とりあえず動かす為のセーフティネット
        Else
            result = DefaultResult
        End If

        Return result
    End Function

    ''' <summary>
    ''' Any failure of the indexer returns the default, so a missing key (KeyNotFoundException) and
    ''' a Nothing dictionary both give DefaultValue instead of throwing.
    ''' </summary>
    Private Function GetItemFromDictionary(Of TKey, TValue)(dic As Dictionary(Of TKey, TValue), Key As TKey, DefaultValue As TValue) As TValue
        Try
            Return dic(Key)
        Catch ex As Exception '要するにKeyのエラー
            Return DefaultValue
        End Try
    End Function

    ''' <summary>
    ''' Keeps the later of the stored and the new sync time. ProgramData uses Program.SyncTime.xml
    ''' and every other type uses &lt;科目ID&gt;.SyncTime.xml in the SyncTime folder. Example: stored
    ''' 10:00 and new 09:00 keeps 10:00. A missing file plus a Nothing time writes Nothing.
    ''' </summary>
    Public Sub 同期ログを記録する(アップデート区分 As DalrorioCloudService.UpdateType, 科目ID As String, 同期時刻 As Date?)
        Dim syncPath As String = ""
        If アップデート区分 = DalrorioCloudService.UpdateType.ProgramData Then
            syncPath = GetTargetPath(Path.SyncTime_Target) & "\Program.SyncTime.xml"
        Else
            syncPath = GetTargetPath(Path.SyncTime_Target) & "\" & 科目ID & ".SyncTime.xml"
        End If

        'まず、古い同期時刻を取得する
        Dim str As Date? = DataContract非シリアル化(Of Date?)(syncPath)
        Dim finish As Date?

        '新しい同期時刻がない場合、古い同期時刻にする
        If Not 同期時刻.HasValue Then
            finish = str
            '新しい同期時刻がある場合で、古い同期時刻がない場合は、新しい同期時刻にする
        ElseIf Not str.HasValue Then
            finish = 同期時刻
            '両方あれば新しいほうにする
        Else
            ' Both values are known to be present here, so the nullable comparison gives a
            ' definite True or False.
            If 同期時刻 > str Then
                finish = 同期時刻
            Else
                finish = str
            End If
        End If

        'シリアル化
        DataContractシリアル化(finish, syncPath)

    End Sub

    ''' <summary>
    ''' Appends one row to InstallLog.ini, which holds DataSet XML without a schema. Existing rows
    ''' are loaded first, so each call adds to the history. A missing file starts a fresh table.
    ''' Only the first table of DataSetInstallLog is used.
    ''' </summary>
    Public Sub インストールログを記録する(log As InstallLog)
        Dim ds As New DataSetInstallLog
        If File.Exists(GetTargetPath(Path.InstallLog_ini_Target)) Then
            ds.ReadXml(GetTargetPath(Path.InstallLog_ini_Target), XmlReadMode.IgnoreSchema)
        End If
        Dim ds_row As DataRow = ds.Tables(0).NewRow()

        ds_row("InstallDateTime") = log.InstallDateTime
        ds_row("SeihinID") = log.SeihinID
        ds_row("SeihinName") = log.SeihinName
        ds_row("SubjectString") = log.SubjectString
        ds_row("Version") = log.Version
        ds_row("ProductID") = log.ProductID

        ds.Tables(0).Rows.Add(ds_row)

        '以前、変な文字列を読み込んでいたとき、null文字が入り込んでインストール後アンインストールに失敗していた問題があった。
        '原因は、書込みbyメモ帳では、XDocument.xml.Saveでは修正されない文字コードがあったこと。
        ds.WriteXml(GetTargetPath(Path.InstallLog_ini_Target), XmlWriteMode.IgnoreSchema)


    End Sub

    ''' <summary>
    ''' The product name from assembly info. It forms both the per-user test keys and the machine
    ''' key that holds Source and Target.
    ''' </summary>
    Private ReadOnly Property ProductName As String
        Get
            Return My.Application.Info.ProductName
        End Get
    End Property


#Region "パス"

    ''' <summary>
    ''' Each folder member maps to a subfolder of the install target in GetTargetPath.
    ''' InstallLog_ini_Target is a file path, not a folder.
    ''' </summary>
    Public Enum Path
        Target
        CommonData_Target
        LearningItems_Target
        Demo_Target
        Guide_Target
        Simulation_Target
        CompletionExample_Target
        Instruction_Target
        Resource_Target
        ResourceCorrect_Target
        QuestionData_Target
        SyncTime_Target
        InstallLog_ini_Target
    End Enum


    ''' <summary>
    ''' File names inside the source package. The subject-specific members are prefixed with the
    ''' SubjectID passed to GetSourcePath.
    ''' </summary>
    Public Enum SourceType
        Source
        InstallSettings_xml         'InstallSettings.xml

        ProgramFiles_zip            'ProgramFiles.zip
        CommonData_zip              'CommonData.zip
        LearningItems_zip           'LearningItems.zip

        QuestionData_xml            'データベースの科目IDに「.QuestionData.xml」をつけたもの
        Demo_zip                    'データベースの科目IDに「.Demo.zip」をつけたもの
        Guide_zip                   'データベースの科目IDに「.Guide.zip」をつけたもの
        Resource_zip                'データベースの科目IDに「.Resource.zip」をつけたもの
        ResourceCorrect_zip
        Simulation_zip              'データベースの科目IDに「.Simulation.zip」をつけたもの
        CompletionExample_zip       'データベースの科目IDに「.CompletionExample.zip」をつけたもの
        Instruction_zip             'データベースの科目IDに「.Instruction.zip」をつけたもの
        SyncTime_xml                'データベースの科目IDに「.SyncTime.xml」をつけたもの
        SyncTime_Program_xml        'Program.SyncTime.xml

        ValraDex_exe
        ValraDex_config
        ValraDex_xml
        StorageClient_dll
        Ionic_Zip_dll

        UpdateList_xml             'アップデートのリスト
    End Enum

    ''' <summary>
    ''' Dir with the Directory attribute on an existing folder path returns the folder's own last
    ''' name. The result is therefore True when the executable sits in a folder named Debug or
    ''' Release. The Boolean is returned boxed as Object.
    ''' </summary>
    Public ReadOnly Property IsDevelopment As Object
        Get
            If Dir(Application.StartupPath, FileAttribute.Directory) = "Debug" OrElse Dir(Application.StartupPath, FileAttribute.Directory) = "Release" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' The parameter named Path hides the enum type, so the cases qualify the enum with the root
    ''' namespace. Each folder case appends a fixed name to the target root and creates that folder
    ''' if it is missing. Example: root C:\App and SyncTime_Target give C:\App\SyncTime. An unlisted
    ''' member returns "".
    ''' </summary>
    Public Function GetTargetPath(ByVal Path As Path) As String
        Select Case Path
            Case ValraDex.Path.Target
                Return GetTargetPath()

            Case ValraDex.Path.CommonData_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\CommonData"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.LearningItems_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\LearningItems"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.QuestionData_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\QuestionData"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder


            Case ValraDex.Path.Demo_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\Demo"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.Guide_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\Guide"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.Resource_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\Resource"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.ResourceCorrect_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\ResourceCorrect"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.Simulation_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\Simulation"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.CompletionExample_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\CompletionExample"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.Instruction_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\Instruction"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.SyncTime_Target
                Dim folder As String = GetTargetPath(ValraDex.Path.Target) & "\SyncTime"
                If Dir(folder, FileAttribute.Directory) = "" Then
                    MkDir(folder)
                End If
                Return folder

            Case ValraDex.Path.InstallLog_ini_Target
                ' Only a path is built here. The log file is neither checked nor created;
                ' インストールログを記録する does that when it writes.
                Return GetTargetPath(ValraDex.Path.Target) & "\" & "InstallLog.ini"

            Case Else
                Return ""

        End Select
    End Function

    ''' <summary>
    ''' Precedence is test target first, then the development layout, then the install type. In
    ''' development the root is three levels above the startup folder: C:\src\proj\bin\Debug becomes
    ''' C:\src\proj\bin, then C:\src\proj, then C:\src. A service pack reads Target from the machine
    ''' registry; every other type uses the startup folder.
    ''' </summary>
    Private Function GetTargetPath()
        If TestMode Then
            Return TestTarget
        Else
            If IsDevelopment Then
                Return 指定した階層上のパス(Application.StartupPath, 3)
            Else
                Select Case Dalrorio.InstallType
                    Case InstallType.ServicePack
                        Return レジストリ読み込み("SOFTWARE\Dalrorio\" & Dalrorio.ProductName, "Target", "")

                    Case Else
                        Return Application.StartupPath
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Creates the folder if it is absent and returns the same string, so a call can create and use
    ''' a path in one expression.
    ''' </summary>
    Public Function GetDirectory(Directory As String) As String
        If Dir(Directory, FileAttribute.Directory) = "" Then
            MkDir(Directory)
        End If
        Return Directory
    End Function

    ''' <summary>ソースファイルへのパスをファイル単位で返します。末尾に\をつけることで、ディレクトリの考え方もできます</summary>
    ''' <param name="type">ファイルの区別</param>
    Public Function GetSourcePath(type As SourceType, Optional SubjectID As String = "") As String
        ' The base always ends with a separator. Test mode uses TestSource plus "\". A service
        ' pack reads its files beside the running executable. Other types use the registry Source
        ' value, which already ends with "\". Example: Source "D:\Pkg\", Demo_zip and SubjectID
        ' "S1" give "D:\Pkg\S1.Demo.zip".
        Dim SourcePath1 As String

        If TestMode Then
            SourcePath1 = TestSource & "\"
        Else
            Select Case Dalrorio.InstallType
                Case InstallType.ServicePack
                    SourcePath1 = Application.StartupPath & "\"

                Case Else
                    SourcePath1 = CStr(レジストリ読み込み("SOFTWARE\Dalrorio\" & ProductName, "Source", ""))
            End Select
        End If

        '上記レジストリパスのディレクトリの場合、最後に\が付く

        Select Case type
            ' The bare base folder with its trailing separator, which callers can treat as a
            ' directory.
            Case SourceType.Source
                Return SourcePath1

            Case SourceType.InstallSettings_xml
                Return SourcePath1 & "InstallSettings.xml"

            Case SourceType.ProgramFiles_zip
                Return SourcePath1 & "ProgramFiles.zip"

            Case SourceType.CommonData_zip
                Return SourcePath1 & "CommonData.zip"

            Case SourceType.LearningItems_zip
                Return SourcePath1 & "LearningItems.zip"

            ' With the default empty SubjectID, the result is just the base plus
            ' ".QuestionData.xml".
            Case SourceType.QuestionData_xml
                Return SourcePath1 & SubjectID & ".QuestionData.xml"

            Case SourceType.Demo_zip
                Return SourcePath1 & SubjectID & ".Demo.zip"

            Case SourceType.Guide_zip
                Return SourcePath1 & SubjectID & ".Guide.zip"

            Case SourceType.Resource_zip
                Return SourcePath1 & SubjectID & ".Resource.zip"

            Case SourceType.ResourceCorrect_zip
                Return SourcePath1 & SubjectID & ".ResourceCorrect.zip"

            Case SourceType.Simulation_zip
                Return SourcePath1 & SubjectID & ".Simulation.zip"

            Case SourceType.CompletionExample_zip
                Return SourcePath1 & SubjectID & ".CompletionExample.zip"

            Case SourceType.Instruction_zip
                Return SourcePath1 & SubjectID & ".Instruction.zip"

            Case SourceType.SyncTime_xml
                Return SourcePath1 & SubjectID & ".SyncTime.xml"

            Case SourceType.SyncTime_Program_xml
                Return SourcePath1 & "Program.SyncTime.xml"

            Case SourceType.ValraDex_exe
                Return SourcePath1 & "ValraDex.exe"

            Case SourceType.ValraDex_config
                Return SourcePath1 & "ValraDex.exe.config"

            Case SourceType.ValraDex_xml
                Return SourcePath1 & "ValraDex.xml"

            Case SourceType.StorageClient_dll
                Return SourcePath1 & "Microsoft.WindowsAzure.StorageClient.dll"

            Case SourceType.Ionic_Zip_dll
                Return SourcePath1 & "Ionic.Zip.dll"

            Case SourceType.UpdateList_xml
                Return SourcePath1 & "UpdateList.xml"

            Case Else
                Return ""

        End Select

    End Function

#End Region
#Region "ClientToServiceTransfer"

    ''' <summary>
    ''' Cached service client. The property builds a new client from the named config endpoint
    ''' whenever the cached one is missing or not in the Opened state. A client that was never
    ''' opened, or that has faulted or closed, is therefore replaced on the next read.
    ''' </summary>
    Private m_Service As DalrorioCloudService.DalrorioCloudServiceClient
    Public ReadOnly Property Service As DalrorioCloudService.DalrorioCloudServiceClient
        Get
            If m_Service Is Nothing OrElse m_Service.State <> ServiceModel.CommunicationState.Opened Then
                m_Service = New DalrorioCloudService.DalrorioCloudServiceClient("BasicHttpBinding_IDalrorioCloudService")
            End If
            Return m_Service
        End Get
    End Property

    ''' <summary>
    ''' These values are read from appSettings once, when the module is first used. A missing key
    ''' leaves the field Nothing.
    ''' </summary>
    Public ReadOnly blobUrl As String = System.Configuration.ConfigurationManager.AppSettings("DalrorioStorageUrl")

    Public ReadOnly DalrorioStorageAccountName As String = System.Configuration.ConfigurationManager.AppSettings("DalrorioStorageAccountName")
    Public ReadOnly DalrorioStorageAccessKey As String = System.Configuration.ConfigurationManager.AppSettings("DalrorioStorageAccessKey")

    ''' <summary>
    ''' Each call builds the storage account from the configured name, key and endpoint. It creates
    ''' the container if it does not exist, then downloads the block blob to localFilePath,
    ''' replacing that file.
    ''' </summary>
    Public Sub DownloadFileFromBlob(containerName As String, blobFileName As String, localFilePath As String)

        Dim cred As New StorageCredentialsAccountAndKey(DalrorioStorageAccountName, DalrorioStorageAccessKey)
        Dim account As New CloudStorageAccount(cred, New Uri(blobUrl), Nothing, Nothing)
        Dim blobClient As Microsoft.WindowsAzure.StorageClient.CloudBlobClient = account.CreateCloudBlobClient()

        Dim container As CloudBlobContainer = blobClient.GetContainerReference(containerName)
        container.CreateIfNotExist()

        ' The blob is addressed relative to the service root as "container/blob", not through the
        ' container object fetched above.
        Dim blob As CloudBlockBlob = blobClient.GetBlockBlobReference(containerName & "/" & blobFileName)
        blob.DownloadToFile(localFilePath)

    End Sub

    ''' <summary>ダウンロードする</summary>
    ''' <param name="BlobsAndFiles">取得するブロッブとローカルフォルダとファイル名の一群</param>
    ''' <returns>失敗したものがある場合はFalse</returns>
    ''' <remarks></remarks>
    Public Function DownloadFileFromBlobAsync(BlobsAndFiles As BlobAndFile()) As Boolean
        ' Runs the downloads one after another, each as a modal dialog. The first dialog that does
        ' not return OK stops the loop, and later entries are never started.
        Dim Start As Long = Now.Ticks
        Dim DoNext As Boolean = True
        Dim StartedList As New List(Of DownloadFileByWebClientAsync)
        For Each BlobAndFile As BlobAndFile In BlobsAndFiles
            Dim dla As New DownloadFileByWebClientAsync(BlobAndFile.containerUrl, BlobAndFile.blobName, BlobAndFile.localFolder, BlobAndFile.localFileName)
            StartedList.Add(dla)
            If dla.ShowDialog <> Windows.Forms.DialogResult.OK Then
                DoNext = False
                Exit For
            End If
        Next

        ' Files are copied from the temp downloads over the real targets only when every dialog
        ' returned OK. Temp files are deleted in both cases, so a cancelled batch copies none of
        ' its files over the targets.
        For Each dla As DownloadFileByWebClientAsync In StartedList
            If DoNext = True Then
                File.Copy(dla.localTempFilePath, dla.localFilePath, True)
            End If
            If File.Exists(dla.localTempFilePath) Then File.Delete(dla.localTempFilePath)
        Next
        Return DoNext
    End Function

    ''' <summary>
    ''' The listing is flat, so blobs in virtual subfolders appear with their full slash-separated
    ''' names. Only block blob names are collected; page blobs and directory entries are skipped by
    ''' the empty cases.
    ''' </summary>
    Public Function GetBlobList(containerName As String) As String()

        Dim cred As New StorageCredentialsAccountAndKey(DalrorioStorageAccountName, DalrorioStorageAccessKey)
        Dim account As New CloudStorageAccount(cred, New Uri(blobUrl), Nothing, Nothing)
        Dim blobClient As Microsoft.WindowsAzure.StorageClient.CloudBlobClient = account.CreateCloudBlobClient()

        Dim container As CloudBlobContainer = blobClient.GetContainerReference(containerName)
        container.CreateIfNotExist()

        Dim BlobListingOption As New BlobRequestOptions
        BlobListingOption.BlobListingDetails = BlobListingDetails.None
        BlobListingOption.UseFlatBlobListing = True

        Dim arr As New ArrayList
        For Each b In container.ListBlobs(BlobListingOption)
            Select Case b.GetType().Name
                Case "CloudBlockBlob"
                    arr.Add(CType(b, CloudBlockBlob).Name)
                Case "CloudPageBlob"

                Case "CloudBlobDirectory"

            End Select
        Next

        ' ArrayList.ToArray(Type) returns a typed Array that converts to String() on return.
        Return arr.ToArray(GetType(String))

    End Function

#End Region

    ''' <summary>
    ''' A missing source is skipped without error. An existing target is overwritten and its
    ''' read-only flag cleared. Any failure is rethrown as an ArgumentException whose message
    ''' carries the source path; the original exception is not attached.
    ''' </summary>
    Public Sub 存在すればコピー(source As String, target As String)
        Try
            If File.Exists(source) Then
                File.Copy(source, target, True)
                ファイルの属性をリセット(target)
            End If

        Catch ex As Exception
            Throw New ArgumentException("コピーできませんでした：" & vbCrLf & source & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears read-only by setting the attributes to Normal, which also drops any other attribute
    ''' the file had.
    ''' </summary>
    Private Sub ファイルの属性をリセット(ファイルパス As String)
        Dim fi As New System.IO.FileInfo(ファイルパス)
        If (CInt(fi.Attributes) And CInt(System.IO.FileAttributes.ReadOnly)) > 0 Then
            '読み取り専用属性を削除
            fi.Attributes = System.IO.FileAttributes.Normal
        End If
    End Sub

    ''' <summary>レジストリから読み込む。ない場合は既定値で帰す</summary>
    ''' <param name="既定値">省略可能です。"Not Found"</param>
    ''' <param name="フォルダのパス">たとえば、SOFTWARE\Dalrorio\４１８７Staff</param>
    ''' <param name="レジストリ名"></param>
    ''' <param name="レジストリ種別"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function レジストリ読み込み(ByVal フォルダのパス As String, ByVal レジストリ名 As String, Optional 既定値 As Object = "Not Found", Optional ByVal レジストリ種別 As レジストリ種別 = レジストリ種別.LocalMachine)
        ' Opens the subkey read-only. A missing subkey makes OpenSubKey return Nothing, the
        ' GetValue call then throws, and the catch returns the default. A missing value also gives
        ' the default, which is "Not Found" unless the caller passes another. An unknown hive
        ' falls back to LocalMachine.
        Dim value As Object
        Try
            Dim reg As Microsoft.Win32.RegistryKey
            Select Case レジストリ種別
                Case レジストリ種別.LocalMachine
                    reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス)
                Case レジストリ種別.CurrentUser
                    reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(フォルダのパス)
                Case Else
                    reg = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(フォルダのパス)
            End Select
            value = reg.GetValue(レジストリ名, 既定値)
            reg.Close()
        Catch ex As Exception
            value = 既定値
        End Try
        Return value
    End Function

    ''' <summary>5.14追加：値を記録します</summary>
    ''' <param name="フォルダのパス">たとえば、SOFTWARE\Dalrorio\４１８７Staff</param>
    ''' <param name="レジストリ名"></param>
    ''' <param name="値"></param>
    ''' <param name="レジストリ種別"></param>
    ''' <remarks></remarks>
    Public Sub レジストリ書き込み(ByVal フォルダのパス As String, ByVal レジストリ名 As String, ByVal 値 As Object, Optional ByVal レジストリ種別 As レジストリ種別 = レジストリ種別.LocalMachine)
        ' CreateSubKey opens the key for writing, or creates it first. SetValue picks the registry
        ' value kind from the runtime type of 値. Errors, such as missing rights on LocalMachine,
        ' reach the caller.
        Dim reg As Microsoft.Win32.RegistryKey
        Select Case レジストリ種別
            Case レジストリ種別.LocalMachine
                reg = Microsoft.Win32.Registry.LocalMachine
            Case レジストリ種別.CurrentUser
                reg = Microsoft.Win32.Registry.CurrentUser
            Case Else
                reg = Microsoft.Win32.Registry.LocalMachine
        End Select
        Using key As Microsoft.Win32.RegistryKey = reg.CreateSubKey(フォルダのパス)
            key.SetValue(レジストリ名, 値)
        End Using
    End Sub

    Public Enum レジストリ種別
        LocalMachine
        CurrentUser
    End Enum

    ''' <summary>シリアル化をします。よく使われるBinaryFormatterよりも、ロジックがわかりやすい。</summary>
    ''' <param name="パス">保存するファイルパス</param>
    Public Sub DataContractシリアル化(Of T)(オブジェクト As T, パス As String)

        ' FileMode.Create truncates any existing file. The serializer is built for the static type
        ' T, so a Date? is written as a nullable DateTime, and 同期ログを記録する reads it back as one.
        Dim Serializer As New DataContractSerializer(GetType(T))
        Dim ss As New System.IO.FileStream(パス, FileMode.Create)


        Serializer.WriteObject(ss, オブジェクト)
        ss.Close()

    End Sub

    ''' <summary>非シリアル化。指定した型で帰します。シリアル化されたパスに入っている型と違う型を指定した場合は、正常に動作しません。</summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="パス"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DataContract非シリアル化(Of T)(パス As String) As T

        ' A missing file returns Nothing: a null reference for class types, or an empty nullable,
        ' so HasValue is False for Date?. The file must hold data written for the same T.
        If Not File.Exists(パス) Then Return Nothing

        Dim Serializer As New DataContractSerializer(GetType(T))
        Dim ss As New System.IO.FileStream(パス, FileMode.Open, FileAccess.Read)
        Dim result As T = DirectCast(Serializer.ReadObject(ss), T)
        ss.Close()

        Return result

    End Function

    ''' <summary>プログラムを起動させる</summary>
    ''' <param name="Path"></param>
    Public Sub プログラムを実行(Path As String, Optional ByVal CmdArgs As String = "")
        ' Blocks until the started program exits. Every exception is swallowed, so a bad path or a
        ' failed start returns silently. Arguments are set only when a non-empty string is given.
        Try
            Dim psi As New Process()

            psi.StartInfo.FileName = Path.Replace("\"c, IO.Path.DirectorySeparatorChar) ' under Mono the started program finds the DLLs beside it

            If CmdArgs <> "" Then
                psi.StartInfo.Arguments = CmdArgs

            End If

            psi.Start()

            psi.WaitForExit()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each pass strips one trailing path segment with GetDirectoryName. Example: C:\a\b\c with 2
    ''' gives C:\a. Going above the root yields Nothing.
    ''' </summary>
    Public Function 指定した階層上のパス(FileOrFolderPath As String, 階層 As Integer) As String
        Dim ret = FileOrFolderPath


        For i = 0 To 階層 - 1
            ret = System.IO.Path.GetDirectoryName(ret)
        Next

        Return ret
    End Function

#Region "サーバーの情報を参照"

    ''' <summary>
    ''' Maps lower-case container names to local folders through GetTargetPath, which creates them
    ''' when missing. In development, program files go to a ProgramFiles subfolder so the target's
    ''' other folders stay separate. Otherwise they go to the target root. Unknown names give "".
    ''' </summary>
    Public Function GetLocalFolderByContainerName(ContainerName As String) As String
        Select Case ContainerName

            Case "programfiles"
                If IsDevelopment Then
                    Dim x As String = GetTargetPath(Path.Target) & "\ProgramFiles"
                    If Dir(x, FileAttribute.Directory) = "" Then
                        MkDir(x)
                    End If
                    Return x
                Else
                    Return GetTargetPath(Path.Target)
                End If

            Case "commondata"
                Return GetTargetPath(Path.CommonData_Target)

            Case "learningitems"
                Return GetTargetPath(Path.LearningItems_Target)

            Case "demo"
                Return GetTargetPath(Path.Demo_Target)

            Case "guide"
                Return GetTargetPath(Path.Guide_Target)

            Case "resource"
                Return GetTargetPath(Path.Resource_Target)

            Case "simulation"
                Return GetTargetPath(Path.Simulation_Target)

            Case "completionexample"
                Return GetTargetPath(Path.CompletionExample_Target)

            Case "instruction"
                Return GetTargetPath(Path.Instruction_Target)

            Case "resourcecorrect"
                Return GetTargetPath(Path.ResourceCorrect_Target)

            Case "questiondata"
                Return GetTargetPath(Path.QuestionData_Target)

            Case Else
                Return ""

        End Select
    End Function

#End Region
#Region "フォルダコピー"

    ''' <summary>
    ''' Copies recursively and overwrites existing files. A separator is added only when a path
    ''' lacks a trailing one. With エラーが発生しても続行, each failed file is reported in a message box and
    ''' the copy goes on. Otherwise the first failure aborts. Every error leaves as an
    ''' ArgumentException carrying only the message, and nested calls rewrap it.
    ''' </summary>
    Public Sub フォルダをコピー(SourceDirectory As String, DestDirectory As String, Optional ByVal エラーが発生しても続行 As Boolean = False)
        Try

            Dim SourceSeparator As String = ""
            Dim DestSeparator As String = ""

            If Right(SourceDirectory, 1) <> System.IO.Path.DirectorySeparatorChar Then
                SourceSeparator = System.IO.Path.DirectorySeparatorChar
            End If

            If Right(DestDirectory, 1) <> System.IO.Path.DirectorySeparatorChar Then
                DestSeparator = System.IO.Path.DirectorySeparatorChar
            End If

            ' コピー先のディレクトリがないときは作る
            If Not System.IO.Directory.Exists(DestDirectory) Then
                ' The destination, including each nested one created by recursion, gets Normal
                ' attributes so files can be copied into it and later replaced.
                System.IO.Directory.CreateDirectory(DestDirectory)
            End If

            '属性をリセット
            File.SetAttributes(DestDirectory, FileAttributes.Normal)


            ' ファイルのコピー
            For Each foundFile As System.IO.FileInfo In New System.IO.DirectoryInfo(SourceDirectory).GetFiles()
                If エラーが発生しても続行 Then

                    Try
                        System.IO.File.Copy(foundFile.FullName, DestDirectory + DestSeparator + foundFile.Name, True)
                        '属性をリセット
                        File.SetAttributes(DestDirectory + DestSeparator + foundFile.Name, FileAttributes.Normal)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.SystemModal)

                    End Try

                Else
                    System.IO.File.Copy(foundFile.FullName, DestDirectory + DestSeparator + foundFile.Name, True)
                    File.SetAttributes(DestDirectory + DestSeparator + foundFile.Name, FileAttributes.Normal)
                End If
            Next

            ' サブディレクトリのコピー
            For Each foundDir As System.IO.DirectoryInfo In New System.IO.DirectoryInfo(SourceDirectory).GetDirectories()
                フォルダをコピー(foundDir.FullName, DestDirectory + DestSeparator + foundDir.Name, エラーが発生しても続行)
            Next

        Catch ex As Exception
            Throw New ArgumentException(ex.Message)
        End Try

    End Sub

#End Region
#Region "フォルダを根こそぎ削除する"

    ''' <summary>フォルダを読み取り専用属性を解除したうえで削除</summary>
    ''' <param name="folder">削除したいフォルダのパスを指定します</param>
    Public Sub フォルダを根こそぎ削除(folder As String)
        ' Wraps the path in a DirectoryInfo and calls the overload below.
        Dim dirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(folder)
        フォルダを根こそぎ削除(dirInfo)
    End Sub
    ''' <summary>フォルダを読み取り専用属性を解除したうえで削除</summary>
    ''' <param name="dirInfo">削除したいフォルダの情報を提示します</param>
    Public Sub フォルダを根こそぎ削除(dirInfo As System.IO.DirectoryInfo)
        ' A missing folder is ignored. Read-only flags are cleared throughout the tree first,
        ' because a recursive delete fails on read-only entries.
        If Not dirInfo.Exists Then Return
        '読み取り専用属性をすべて解除
        RemoveReadonlyAttribute(dirInfo)
        'フォルダを削除
        dirInfo.Delete(True)
    End Sub
    ''' <summary>フォルダの読み取り専用属性を解除</summary>
    ''' <param name="dirInfo">解除したいフォルダの情報を提示します</param>
    Public Sub RemoveReadonlyAttribute(dirInfo As System.IO.DirectoryInfo)
        'dirInfoのディレクトリの属性を読み取り専用を解除
        If (CInt(dirInfo.Attributes) And CInt(FileAttributes.ReadOnly)) > 0 Then
            ' Only entries that carry the read-only bit are changed, and they are set to Normal.
            ' Subfolders are handled by the recursion below, so the whole tree is covered.
            dirInfo.Attributes = FileAttributes.Normal
        End If
        'fiのReadOnlyを解除する
        For Each fi As System.IO.FileInfo In dirInfo.GetFiles()
            If (CInt(fi.Attributes) And CInt(FileAttributes.ReadOnly)) > 0 Then
                fi.Attributes = FileAttributes.Normal
            End If
        Next
        'サブディレクトリに対して再帰的に呼び出す
        For Each di As System.IO.DirectoryInfo In dirInfo.GetDirectories()
            RemoveReadonlyAttribute(di)
        Next
    End Sub

#End Region

#Region "算出"

    ''' <summary>
    ''' Nothing maps to 0.0.0.0. Otherwise the version is year.month.day.HHmmss, with seconds as the
    ''' finest unit. Example: 14:05:09 gives revision 140509 and 00:00:07 gives 7. The revision
    ''' keeps the time order because HHmmss grows with the time of day.
    ''' </summary>
    Public Function 日付をバージョンに変換(日付 As Date?) As Version
        If Not 日付.HasValue Then Return New Version(0, 0, 0, 0)
        ' The date is turned into a string and parsed back under the current culture before its
        ' parts are read.
        Dim d1 As Date = Date.Parse(CStr(日付.Value))
        Return New Version(d1.Year, d1.Month, d1.Day, Integer.Parse(Format(d1, "HHmmss")))
    End Function

#End Region

    ''' <summary>
    ''' The single progress form is shared by both extraction methods and the event handler. It is
    ''' valid only while an extraction with visible progress runs.
    ''' </summary>
    Private プログレス As プログレス

    ''' <summary>
    ''' A missing archive returns quietly. Entry names are decoded as Shift_JIS, and existing files
    ''' are overwritten. On error the progress form, if one was shown, is closed and the exception
    ''' rethrown to the caller.
    ''' </summary>
    Public Sub Zipファイル展開(SourceFile As String, TargetFolder As String, Optional プログレス非表示 As Boolean = False)
        Try
            If Not File.Exists(SourceFile) Then Exit Sub

            If プログレス非表示 = False Then
                プログレス = New プログレス
                プログレス.Show()
            End If

            '解凍処理
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(SourceFile, New Ionic.Zip.ReadOptions With {.Encoding = System.Text.Encoding.GetEncoding("shift_jis")})
                If プログレス非表示 = False Then
                    AddHandler zip.ExtractProgress, AddressOf zip_ExtractProgress
                End If

                zip.ExtractAll(TargetFolder, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
            End Using

            If プログレス非表示 = False Then
                プログレス.Close()
            End If
        Catch ex As Exception
            If プログレス非表示 = False AndAlso プログレス IsNot Nothing Then
                プログレス.Close()
            End If
            Throw
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same as Zipファイル展開, except that entry names are decoded as UTF-8.
    ''' </summary>
    Public Sub Zipファイル展開ByUTF8(SourceFile As String, TargetFolder As String, Optional プログレス非表示 As Boolean = False)
        Try
            If Not File.Exists(SourceFile) Then Exit Sub

            If プログレス非表示 = False Then
                プログレス = New プログレス
                プログレス.Show()
            End If

            '解凍処理
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(SourceFile, New Ionic.Zip.ReadOptions With {.Encoding = System.Text.Encoding.UTF8})
                If プログレス非表示 = False Then
                    AddHandler zip.ExtractProgress, AddressOf zip_ExtractProgress
                End If

                zip.ExtractAll(TargetFolder, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
            End Using

            If プログレス非表示 = False Then
                プログレス.Close()
            End If
        Catch ex As Exception
            If プログレス非表示 = False AndAlso プログレス IsNot Nothing Then
                プログレス.Close()
            End If
            Throw
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Before each entry, the label shows the archive file name and the entry name. While bytes are
    ''' written, the bar's maximum and value follow that entry's byte counts. DoEvents lets the form
    ''' repaint, because extraction runs on the calling thread.
    ''' </summary>
    Private Sub zip_ExtractProgress(sender As Object, e As Ionic.Zip.ExtractProgressEventArgs)
        If e.EventType = Ionic.Zip.ZipProgressEventType.Extracting_BeforeExtractEntry Then '展開前
            プログレス.msg.Text = "Extracting：" & New System.IO.FileInfo(e.ArchiveName).Name & vbCrLf & e.CurrentEntry.FileName
            プログレス.Refresh()

            Application.DoEvents()
        ElseIf e.EventType = Ionic.Zip.ZipProgressEventType.Extracting_EntryBytesWritten Then '展開中
            プログレス.ProgressBar1.Maximum = e.TotalBytesToTransfer
            プログレス.ProgressBar1.Value = e.BytesTransferred

            Application.DoEvents()
        ElseIf e.EventType = Ionic.Zip.ZipProgressEventType.Extracting_AfterExtractEntry Then
            '展開後

        End If
    End Sub

    ''' <summary>
    ''' TryParse is case-sensitive here. A failed parse returns the default value of T, the enum's
    ''' zero value. Example: "Foo" gives the member numbered 0, with no error.
    ''' </summary>
    Public Function 文字列をEnumに変換(Of T As Structure)(str As String) As T
        Dim Result As T
        If [Enum].TryParse(str, Result) Then
            Return Result
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' GetIsNetworkAvailable only reports whether any network interface is up. It does not test
    ''' whether a server can be reached.
    ''' </summary>
    Public Function インターネットに接続されているか() As Boolean
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable
    End Function

    ''' <summary>
    ''' Returns the computer's name, typed as Object because no return type is declared.
    ''' </summary>
    Public Function PC名を取得する()
        Return My.Computer.Name
    End Function

#Region "ファイル暗号化"

    'ファイルを暗号化する
    Public Sub ファイル暗号化(ByVal fileName As String, ByVal key As String)
        ' The file is moved to LocalApplicationData under its own name, read back as UTF-8 text,
        ' and written encrypted to the original path. Key and IV both come from the same key bytes
        ' through ResizeBytesArray: 32 bytes for the default 256-bit key, 16 for the IV. Errors
        ' are shown, not rethrown.
        Dim rijndael As New  _
            System.Security.Cryptography.RijndaelManaged()

        '暗号化するファイルを一時的にLocalApplicationDataに置き、暗号化することにする
        Dim tempFileName As String = _
            System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\" & System.IO.Path.GetFileName(fileName)

        Try

            '元のファイルをコピーしてから削除する
            FileCopy(fileName, tempFileName)
            ' The original is deleted before encryption starts. If a later step throws, the
            ' content remains only in the temp copy.
            Kill(fileName)

            'キーをバイト配列にする
            Dim keyBytes As Byte() = Encoding.UTF8.GetBytes(key)
            'キーのサイズに合わせる
            'RijndaelManagedのKeyプロパティのバイト数が有効キー長
            'IVプロパティのバイト数がIVのbyte数
            rijndael.Key = ResizeBytesArray(keyBytes, rijndael.Key.Length)
            rijndael.IV = ResizeBytesArray(keyBytes, rijndael.IV.Length)

            '書き込むファイルが既に存在している場合は上書きする
            Dim fs As System.IO.FileStream = New _
                System.IO.FileStream(fileName, System.IO.FileMode.Create)

            '暗号化してファイルに書き込む
            Dim cryptStream As System.Security.Cryptography.CryptoStream = _
                 New System.Security.Cryptography.CryptoStream( _
                 fs, _
                 rijndael.CreateEncryptor(), _
                 System.Security.Cryptography.CryptoStreamMode.Write)
            ' The plain text is re-encoded through a UTF-8 StreamWriter into the encrypting
            ' CryptoStream, which writes to the original path.
            Dim sw As New System.IO.StreamWriter(cryptStream, System.Text.Encoding.UTF8)

            Dim SR As System.IO.StreamReader = New StreamReader(tempFileName, System.Text.Encoding.UTF8)
            sw.Write(SR.ReadToEnd())
            SR.Close()

            ' Closing the writer first flushes the final padded block through the CryptoStream and
            ' closes the stream chain beneath it. The later Close calls act on streams that are
            ' already closed.
            sw.Close()
            fs.Close()
            cryptStream.Close()


            Kill(tempFileName)

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Exclamation)

        End Try
    End Sub

    'ファイルを復号化する
    Public Sub ファイル復号化(ByVal SourceFile As String, ByVal key As String, Optional ByVal TargetFile As String = "")
        ' With TargetFile empty, the source is decrypted in place. Otherwise the plain text goes
        ' to TargetFile and the source is kept. Key and IV are derived exactly as in ファイル暗号化, so
        ' the same key string reverses it. Errors are shown and then rethrown.
        Try
            Dim SourceTargetIsEqual As Boolean

            If TargetFile = "" Then
                SourceTargetIsEqual = True
            Else
                SourceTargetIsEqual = False
            End If


            Dim rijndael As New System.Security.Cryptography.RijndaelManaged()

            '暗号化されたファイルを一時的にLocalApplicationDataにコピーして使用する
            Dim tempFileName As String = ""

            tempFileName = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\" & System.IO.Path.GetFileName(SourceFile)

            FileCopy(SourceFile, tempFileName)

            'キーをバイト配列にする
            Dim keyBytes As Byte() = Encoding.UTF8.GetBytes(key)
            'キーのサイズに合わせる
            rijndael.Key = ResizeBytesArray(keyBytes, rijndael.Key.Length)
            rijndael.IV = ResizeBytesArray(keyBytes, rijndael.IV.Length)

            '読み込むファイルを開く
            Dim fs As System.IO.FileStream = New _
                System.IO.FileStream( _
                tempFileName, _
                System.IO.FileMode.Open)
            '復号化してファイルを読み込む
            Dim cryptStream As System.Security.Cryptography.CryptoStream = _
                 New System.Security.Cryptography.CryptoStream( _
                 fs, _
                 rijndael.CreateDecryptor(), _
                 System.Security.Cryptography.CryptoStreamMode.Read)
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader( _
                cryptStream, _
                System.Text.Encoding.UTF8)

            ' The whole decrypted text is held in memory before any output file is opened, so the
            ' source can be deleted and rewritten safely.
            Dim 復号文字列 As String = sr.ReadToEnd()

            If SourceTargetIsEqual = True Then
                Kill(SourceFile)
            End If

            '書き込む場所を指定する
            Dim sw As IO.StreamWriter

            If SourceTargetIsEqual = True Then
                ' StreamWriter's default encoding is UTF-8, which matches the text read by
                ' ファイル暗号化.
                sw = New StreamWriter(SourceFile)
            Else
                sw = New StreamWriter(TargetFile)
            End If

            sw.Write(復号文字列)

            sr.Close()
            sw.Close()
            fs.Close()
            cryptStream.Close()

            Kill(tempFileName)

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Exclamation)
            Throw
        End Try
    End Sub

    'bytes配列を指定された大きさにリサイズする
    Private Function ResizeBytesArray(ByVal bytes As Byte(), _
        ByVal newSize As Integer) As Byte()

        ' A shorter input is copied to the front and zero-padded to newSize. A longer input is
        ' folded in by XOR, wrapping round. Example: 20 bytes into 16 leaves bytes 0–15 as they
        ' are and XORs bytes 16–19 into positions 0–3.
        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        If bytes.Length <= newSize Then
            'コピー
            Dim i As Integer
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else
            'ループしながらXOR
            Dim j As Integer = 0
            Dim i As Integer
            For i = 0 To bytes.Length - 1
                newBytes(j) = CType(newBytes(j) Xor bytes(i), Byte)
                j += 1
                If newBytes.Length <= j Then
                    j = 0
                End If
            Next i
        End If
        Return newBytes
    End Function

#End Region

#Region "配列を操作する"

    ''' <summary>末尾に値を追加します</summary>
    ''' <param name="配列"></param>
    ''' <param name="値"></param>
    Public Sub 配列の末尾に値を追加(Of T)(ByRef 配列() As T, 値 As T)
        ' A Nothing array becomes empty first, so the first call yields a one-element array. ByRef
        ' replaces the caller's variable with a new array one element longer, so each call copies
        ' every element.
        If 配列 Is Nothing Then ReDim 配列(-1)
        ' In VB the bound is the upper index, so c has 配列.Count + 1 slots. The last one receives
        ' 値.
        Dim c(配列.Count) As T
        For idx = 0 To 配列.Count - 1
            c(idx) = 配列(idx)
        Next
        c(c.Count - 1) = 値
        ReDim 配列(c.Count - 1)
        c.CopyTo(配列, 0)
    End Sub

#End Region

    ''' <summary>
    ''' Reads the file line by line with VB file-number I/O. LineInput strips line endings. Without
    ''' 改行する the lines are joined with nothing between them. With it, every line, the last included,
    ''' ends in CRLF. An empty file gives "".
    ''' </summary>
    Function テキストファイルを読み込み(フルパス As String, Optional 改行する As Boolean = False) As String
        Dim FileNumber As Integer
        Dim Ret As String = ""


        FileNumber = FreeFile()
        FileOpen(FileNumber, フルパス, OpenMode.Input)
        While EOF(FileNumber) <> True
            If 改行する Then
                Ret &= LineInput(FileNumber) & vbCrLf
            Else
                Ret &= LineInput(FileNumber)
            End If

        End While
        FileClose(FileNumber)
        Return Ret
    End Function

End Module
