Imports IxleTia.DalrorioCloudService
Imports IxleTia.CommonCode.ServiceProxy
Imports IxleTia.CommonCode.ServiceClientRun
Imports Microsoft.WindowsAzure.StorageClient

Imports System.IO

''' <summary>
''' Holds only shared members: blob storage access built from the appSettings values below, plus
''' update checking, launching of the update system and question-data upload through the service
''' client returned by Service. Every service call here runs through ServiceClientRun inside a Do
''' loop. A ServiceClientRunException repeats the call, and any other exception is rethrown.
''' </summary>
Public Class DalrorioCloud


    Public Const NID As String = "YOUR_SERVICE_ID"
    Public Const NPWD As String = "YOUR_SERVICE_PASSWORD"

    ''' <summary>
    ''' Cached client used by every caller in this class; only the Service property assigns or
    ''' replaces it.
    ''' </summary>
    Private Shared m_Service As DalrorioCloudService.DalrorioCloudServiceClient

    ''' <summary>
    ''' These are read once, when the class is first used. A missing key leaves Nothing, and New Uri
    ''' then throws ArgumentNullException in every method that builds the account.
    ''' DalrorioStorageUrl is expected to end with "/", because only the container and the blob are
    ''' joined with a separator. For example, "X/" &amp; "demo" &amp; "/" &amp; "a.txt" gives
    ''' "X/demo/a.txt".
    ''' </summary>
    Public Shared ReadOnly DalrorioStorageAccountName As String = System.Configuration.ConfigurationManager.AppSettings("DalrorioStorageAccountName")
    Public Shared ReadOnly DalrorioStorageAccessKey As String = System.Configuration.ConfigurationManager.AppSettings("DalrorioStorageAccessKey")
    Public Shared ReadOnly DalrorioStorageUrl As String = System.Configuration.ConfigurationManager.AppSettings("DalrorioStorageUrl")

    Public Shared ReadOnly Property Service As DalrorioCloudService.DalrorioCloudServiceClient
        Get
            ' The client is rebuilt whenever it is absent or in any state other than Opened. A WCF
            ' client stays Created until its first call opens it, so reading Service again before
            ' any call has run replaces that unused instance too.
            If m_Service Is Nothing OrElse m_Service.State <> System.ServiceModel.CommunicationState.Opened Then
                ' Abort is used because it tears down a faulted channel without throwing, whereas
                ' Close on a faulted channel throws.
                If m_Service IsNot Nothing Then m_Service.Abort()
                ' The string must name a client endpoint in the application configuration;
                ' construction fails if no such endpoint exists.
                m_Service = New DalrorioCloudService.DalrorioCloudServiceClient("BasicHttpBinding_IDalrorioCloudService")
                ' Under Mono: the Task forms complete (nothing changes on .NET).
                m_Service.Endpoint.Behaviors.Add(New psService.TaskOperationBehavior)
            End If
            ' Callers write AddressOf DalrorioCloud.Service.X, so the delegate binds to whatever
            ' instance is returned at that moment. Each pass of a retry loop evaluates Service
            ' again and can pick up a recreated client.
            Return m_Service
        End Get
    End Property

    ''' <summary>
    ''' Builds a block-blob reference from the account name and key. CreateIfNotExist makes a
    ''' network call and creates the container when it is absent, so downloads, deletes and
    ''' existence checks that go through this method also create missing containers.
    ''' </summary>
    Public Shared Function GetBlob(containerName As String, blobFileName As String) As Microsoft.WindowsAzure.StorageClient.CloudBlob

        'ストレージアカウントを取得
        Dim StrageAccount As Microsoft.WindowsAzure.StorageCredentialsAccountAndKey = New Microsoft.WindowsAzure.StorageCredentialsAccountAndKey(DalrorioStorageAccountName, DalrorioStorageAccessKey)
        ' Only the blob endpoint is supplied; the queue and table endpoints are Nothing, so this
        ' account object serves blob access only.
        Dim CloudStorageAccount As Microsoft.WindowsAzure.CloudStorageAccount = New Microsoft.WindowsAzure.CloudStorageAccount(StrageAccount, New Uri(DalrorioStorageUrl), Nothing, Nothing)

        'Blobコンテナの参照を取得
        Dim BlobClient As Microsoft.WindowsAzure.StorageClient.CloudBlobClient = CloudStorageAccount.CreateCloudBlobClient
        Dim Container As Microsoft.WindowsAzure.StorageClient.CloudBlobContainer
        Container = BlobClient.GetContainerReference(containerName)
        Container.CreateIfNotExist() 'コンテナが存在しない場合は作成

        'Blobを取得
        Dim Blob As Microsoft.WindowsAzure.StorageClient.CloudBlob
        ' The address is relative to the blob endpoint and includes the container. Container
        ' "demo" with file "a/b.txt" gives "demo/a/b.txt". No request is made here, and the blob
        ' need not exist yet.
        Blob = BlobClient.GetBlockBlobReference(containerName & "/" & blobFileName)

        Return Blob
    End Function
    ''' <summary>
    ''' ローカルドライブのファイルをクラウドへアップロード
    ''' </summary>
    ''' <param name="container">アップロード先のコンテナ</param>
    ''' <param name="blobFileName">アップロード先のBlobファイル名</param>
    ''' <param name="localFilePath">アップロード元のローカルファイルのフルパス</param>
    Public Shared Sub UploadFileToBlob(container As DalrorioCloudContainerType, blobFileName As String, localFilePath As String)
        ' The container name is the enum member's name, as produced by GetContainerName.
        UploadFileToBlob(GetContainerName(container), blobFileName, localFilePath)
    End Sub
    ''' <summary>
    ''' UploadFile replaces any existing blob of the same name; the local file must exist, as the
    ''' comment on the upload line notes.
    ''' </summary>
    Public Shared Sub UploadFileToBlob(containername As String, blobFileName As String, localFilePath As String)
        Dim Blob As Microsoft.WindowsAzure.StorageClient.CloudBlob
        Blob = DalrorioCloud.GetBlob(containername, blobFileName)

        ''ローカルファイルをアップロード
        Blob.UploadFile(localFilePath)      '存在しない場合は例外
    End Sub
    ''' <summary>
    ''' Gives the same result as UploadFileToBlob, but reads the file through a read-only
    ''' FileStream. Using closes the file even when the upload throws.
    ''' </summary>
    Public Shared Sub UploadFromStream(containername As String, blobFileName As String, localFilePath As String)
        Dim Blob As Microsoft.WindowsAzure.StorageClient.CloudBlob
        Blob = DalrorioCloud.GetBlob(containername, blobFileName)

        Using Stream As FileStream = System.IO.File.OpenRead(localFilePath)
            Blob.UploadFromStream(Stream)
        End Using
    End Sub
    ''' <summary>
    ''' クラウドファイルをローカルドライブへダウンロード
    ''' </summary>
    ''' <param name="container">ダウンロード元のコンテナ</param>
    ''' <param name="blobFileName">ダウンロード元のBlobファイル名</param>
    ''' <param name="localFilePath">ダウンロード先のローカルファイルのフルパス</param>
    Public Shared Sub DownloadFileFromBlob(container As DalrorioCloudContainerType, blobFileName As String, localFilePath As String)
        Dim Blob As Microsoft.WindowsAzure.StorageClient.CloudBlob
        ' DownloadToFile writes localFilePath, replacing an existing file. A blob that does not
        ' exist raises a StorageClientException from the library, which is not caught here.
        Blob = DalrorioCloud.GetBlob(GetContainerName(container), blobFileName)

        'Blobをローカルファイルへ保存
        Blob.DownloadToFile(localFilePath)
    End Sub
    Public Shared Function DownloadFileFromBlobAsync(containerName As String, blobFileName As String, localFilePath As String) As Boolean
        ' This single-file form wraps both arguments in one-element arrays for the array overload.
        Return DownloadFileFromBlobAsync(containerName, {blobFileName}, {localFilePath})
    End Function

    ''' <summary>
    ''' Builds one BlobAndFile per pair and hands the whole batch to
    ''' CommonCode.DownloadFileFromBlobAsync, returning its Boolean. Pairs match by index, so
    ''' blobFileName(i) is saved to localFilePath(i).
    ''' </summary>
    Public Shared Function DownloadFileFromBlobAsync(containerName As String, blobFileName() As String, localFilePath() As String) As Boolean
        ' The counts are checked before any entry is built, so mismatched arrays fail before
        ' anything is handed to the downloader.
        If blobFileName.Count <> localFilePath.Count Then Throw New Exception("blobFileNameとlocalFilePathは同じ個数である必要があります")

        Dim list As New List(Of BlobAndFile)
        For i As Integer = 0 To blobFileName.Count - 1
            ' The target path is split for BlobAndFile; "C:\data\q.xml" becomes folder "C:\data"
            ' and file "q.xml".
            Dim folder As String = Path.GetDirectoryName(localFilePath(i))
            Dim file As String = Path.GetFileName(localFilePath(i))
            ' No separator is inserted between the base URL and the container, so containerUrl is
            ' only well formed when DalrorioStorageUrl ends with "/".
            Dim baf As New BlobAndFile With {.containerUrl = DalrorioStorageUrl & containerName, .blobName = blobFileName(i), .localFolder = folder, .localFileName = file}
            list.Add(baf)
        Next
        Return CommonCode.DownloadFileFromBlobAsync(list.ToArray)

    End Function

    ''' <summary>
    ''' クラウドファイルをStreamへダウンロード
    ''' </summary>
    ''' <param name="container">ダウンロード元のコンテナ</param>
    ''' <param name="blobFileName">ダウンロード元のBlobファイル名</param>
    ''' <param name="stream">ダウンロード先のStream</param>
    Public Shared Sub DownloadToStreamFromBlob(container As DalrorioCloudContainerType, blobFileName As String, ByRef stream As Stream)
        ' DownloadToStream writes into the caller's stream from its current position; the stream
        ' is neither rewound nor closed here.
        Dim Blob As Microsoft.WindowsAzure.StorageClient.CloudBlob
        Blob = DalrorioCloud.GetBlob(GetContainerName(container), blobFileName)

        'BlobをStreamへ保存
        Blob.DownloadToStream(stream)
    End Sub

    ''' <summary>
    ''' Performs a plain HTTP GET through WebClient with no storage credentials, unlike the
    ''' GetBlob-based methods. It therefore reads only blobs that can be fetched anonymously, and it
    ''' never creates the container.
    ''' </summary>
    Public Shared Sub DownloadFileWebClientSync(container As DalrorioCloudContainerType, blobFileName As String, localFilePath As String)
        Using wc As New System.Net.WebClient()
            wc.DownloadFile(DalrorioStorageUrl & GetContainerName(container) & "/" & blobFileName, localFilePath)
        End Using
    End Sub
    ''' <summary>
    ''' Shows a WaitingForm with msg while listing. Refresh paints it at once, because the
    ''' synchronous listing that follows blocks the UI thread.
    ''' </summary>
    Public Shared Function GetBlobList(containerName As String, msg As String) As String()
        Dim w As New WaitingForm(msg)
        w.Show()
        w.Refresh()

        Try
            Return GetBlobList(containerName)
        Finally
            ' Finally closes the form whether the listing returns or throws.
            w.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the full names of all block blobs in the container, including any virtual folder
    ''' prefix such as "a/b.txt". Page blobs are left out. A container that is empty, or newly
    ''' created by the call below, yields an empty array.
    ''' </summary>
    Public Shared Function GetBlobList(containerName As String) As String()

        'ストレージアカウントを取得
        Dim StrageAccount As Microsoft.WindowsAzure.StorageCredentialsAccountAndKey = New Microsoft.WindowsAzure.StorageCredentialsAccountAndKey(DalrorioStorageAccountName, DalrorioStorageAccessKey)
        Dim CloudStorageAccount As Microsoft.WindowsAzure.CloudStorageAccount = New Microsoft.WindowsAzure.CloudStorageAccount(StrageAccount, New Uri(DalrorioStorageUrl), Nothing, Nothing)

        'Blobコンテナの参照を取得
        Dim BlobClient As Microsoft.WindowsAzure.StorageClient.CloudBlobClient = CloudStorageAccount.CreateCloudBlobClient
        Dim Container As Microsoft.WindowsAzure.StorageClient.CloudBlobContainer
        Container = BlobClient.GetContainerReference(containerName)
        ' As in GetBlob, listing a container that does not exist creates it first.
        Container.CreateIfNotExist() 'コンテナが存在しない場合は作成

        'ブロブを取得
        Dim options As Microsoft.WindowsAzure.StorageClient.BlobRequestOptions = New Microsoft.WindowsAzure.StorageClient.BlobRequestOptions
        options.BlobListingDetails = Microsoft.WindowsAzure.StorageClient.BlobListingDetails.None
        ' Flat listing returns each blob at any depth as one item carrying its full name. No
        ' CloudBlobDirectory items are produced, so no recursion is needed.
        options.UseFlatBlobListing = True

        Dim retList As New ArrayList

        For Each blob As Microsoft.WindowsAzure.StorageClient.IListBlobItem In Container.ListBlobs(options)
            ' Items are matched by runtime class name, and only CloudBlockBlob adds an entry; the
            ' page-blob and directory cases add nothing.
            Select Case blob.GetType.Name
                Case "CloudBlockBlob"
                    retList.Add(CType(CType(blob, Microsoft.WindowsAzure.StorageClient.CloudBlockBlob), Microsoft.WindowsAzure.StorageClient.CloudBlob).Name)
                Case "CloudPageBlob"
                Case "CloudBlobDirectory"
            End Select
        Next

        ' ArrayList.ToArray with a String element type yields an array of String.
        Return retList.ToArray(GetType(String))
    End Function

    ''' <summary>
    ''' Performs the same flat listing as GetBlobList but returns the CloudBlockBlob objects
    ''' themselves rather than only their names.
    ''' </summary>
    Public Shared Function GetBlobDetailList(containerName As String) As Microsoft.WindowsAzure.StorageClient.CloudBlockBlob()

        'ストレージアカウントを取得
        Dim StrageAccount As Microsoft.WindowsAzure.StorageCredentialsAccountAndKey = New Microsoft.WindowsAzure.StorageCredentialsAccountAndKey(DalrorioStorageAccountName, DalrorioStorageAccessKey)
        Dim CloudStorageAccount As Microsoft.WindowsAzure.CloudStorageAccount = New Microsoft.WindowsAzure.CloudStorageAccount(StrageAccount, New Uri(DalrorioStorageUrl), Nothing, Nothing)

        'Blobコンテナの参照を取得
        Dim BlobClient As Microsoft.WindowsAzure.StorageClient.CloudBlobClient = CloudStorageAccount.CreateCloudBlobClient
        Dim Container As Microsoft.WindowsAzure.StorageClient.CloudBlobContainer
        Container = BlobClient.GetContainerReference(containerName)
        Container.CreateIfNotExist() 'コンテナが存在しない場合は作成

        'ブロブを取得
        Dim options As Microsoft.WindowsAzure.StorageClient.BlobRequestOptions = New Microsoft.WindowsAzure.StorageClient.BlobRequestOptions
        options.BlobListingDetails = Microsoft.WindowsAzure.StorageClient.BlobListingDetails.None
        options.UseFlatBlobListing = True

        Dim retList As New List(Of Microsoft.WindowsAzure.StorageClient.CloudBlockBlob)

        For Each blob As Microsoft.WindowsAzure.StorageClient.IListBlobItem In Container.ListBlobs(options)
            Select Case blob.GetType.Name
                Case "CloudBlockBlob"
                    retList.Add(CType(blob, Microsoft.WindowsAzure.StorageClient.CloudBlockBlob))
                Case "CloudPageBlob"
                Case "CloudBlobDirectory"
            End Select
        Next

        Return retList.ToArray
    End Function
    ''' <summary>
    ''' DeleteIfExists returns without error when the blob is absent, but GetBlob still creates the
    ''' container if it is missing.
    ''' </summary>
    Public Shared Sub DeleteFileFromBlob(containerName As String, blobFileName As String)

        Dim Blob As Microsoft.WindowsAzure.StorageClient.CloudBlob
        Blob = DalrorioCloud.GetBlob(containerName, blobFileName)

        ''Blobを削除
        Blob.DeleteIfExists()
    End Sub

    ''' <summary>
    ''' Resolves the reference through GetBlob, which creates the container if needed, and then
    ''' probes the blob.
    ''' </summary>
    Public Shared Function BlobExists(containerName As String, blobFileName As String) As Boolean
        Dim blob As Microsoft.WindowsAzure.StorageClient.CloudBlob = GetBlob(containerName, blobFileName)
        Return BlobExists(blob)
    End Function
    ''' <summary>
    ''' FetchAttributes requests the blob's properties, and only ResourceNotFound is turned into
    ''' False. Any other storage error is rethrown, and exceptions of other types pass through
    ''' untouched.
    ''' </summary>
    Public Shared Function BlobExists(blob As Microsoft.WindowsAzure.StorageClient.CloudBlob) As Boolean
        Try
            ' FetchAttributes() throws a 404 exception if the file does not exist
            blob.FetchAttributes()
        Catch e As Microsoft.WindowsAzure.StorageClient.StorageClientException
            If e.ErrorCode = Microsoft.WindowsAzure.StorageClient.StorageErrorCode.ResourceNotFound Then
                Return False
            Else
                Throw
            End If
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Container names are exactly the enum member names; programfiles addresses the container
    ''' "programfiles". Renaming a member changes which container it reaches.
    ''' </summary>
    Public Shared Function GetContainerName(type As DalrorioCloudContainerType) As String
        Return type.ToString
    End Function
    ''' <summary>
    ''' Inverse of GetContainerName. This Enum.TryParse overload is case-sensitive and also accepts
    ''' numeric strings: "1" yields the member with value 1, or an undefined value that
    ''' GetLocalFolderByContainerType then rejects.
    ''' </summary>
    Public Shared Function GetContainerType(name As String) As DalrorioCloudContainerType
        Dim ret As DalrorioCloudContainerType
        If [Enum].TryParse(name, ret) Then
            Return ret
        Else
            Throw New Exception("このコンテナ名ではコンテナタイプを取得できません：" & name)
        End If

    End Function
    Public Shared Function GetLocalFolderByContainerName(ContainerName As String) As String

        ' Throws if the name is not an enum member, or if the member has no local folder mapped
        ' below.
        Return GetLocalFolderByContainerType(GetContainerType(ContainerName))

    End Function

    Public Shared Function GetLocalFolderByContainerType(ContainerType As DalrorioCloudContainerType) As String
        Select Case (ContainerType)
            Case DalrorioCloudContainerType.programfiles
                ' In development, program files go to a ProgramFiles subfolder of the product
                ' folder, which is created on first use. Otherwise they go directly to the product
                ' folder.
                If Dalrorio.IsDevelopment Then
                    Dim folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\ProgramFiles"
                    ' Dir returns "" when the folder does not exist, and only then is MkDir
                    ' called.
                    If Dir(folder, FileAttribute.Directory) = "" Then MkDir(folder)
                    Return folder
                Else
                    Return Dalrorio.GetPath(DalrorioPath.ProductFolder, "")
                End If
            Case DalrorioCloudContainerType.commondata
                Return Dalrorio.GetPath(DalrorioPath.CommonData, "")
            Case DalrorioCloudContainerType.learningitems
                Return Dalrorio.GetPath(DalrorioPath.LearningItems, "")
            Case DalrorioCloudContainerType.demo
                Return Dalrorio.GetPath(DalrorioPath.Demo, "")
            Case DalrorioCloudContainerType.guide
                Return Dalrorio.GetPath(DalrorioPath.Guide, "")
            Case DalrorioCloudContainerType.resource
                Return Dalrorio.GetPath(DalrorioPath.Resource, "")
            Case DalrorioCloudContainerType.simulation
                Return Dalrorio.GetPath(DalrorioPath.Simulation, "")
            Case DalrorioCloudContainerType.instruction
                Return Dalrorio.GetPath(DalrorioPath.Instruction, "")
            Case DalrorioCloudContainerType.completionexample
                Return Dalrorio.GetPath(DalrorioPath.CompletionExample, "")
            Case DalrorioCloudContainerType.questiondata
                Return Dalrorio.GetPath(DalrorioPath.QuestionData, "")
            Case DalrorioCloudContainerType.resourcecorrect
                Return Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "")
            ' Any member not listed above throws here instead of returning a folder.
            Case Else
                Throw New Exception("このコンテナタイプではローカルフォルダを取得できません")
        End Select
    End Function
    ''' <summary>
    ''' 自動アップデートを実行する（影響がない場合はブロック再起動無し）
    ''' </summary>
    Public Shared Function アップデートを実行_自動アップデート(プログラムのみ As Boolean) As Boolean
        Return アップデートを実行_自動アップデート_共通(プログラムのみ, False)
    End Function
    ''' <summary>
    ''' 準自動アップデートを実行する（影響がない場合はブロック再起動無し）
    ''' </summary>
    Public Shared Function アップデートを実行_準自動アップデート(プログラムのみ As Boolean) As Boolean
        Return アップデートを実行_自動アップデート_共通(プログラムのみ, True)
    End Function

    ''' <summary>
    ''' Shared path for automatic and semi-automatic updates. It picks the restart argument and asks
    ''' the service which updates apply. It then shows an OK/Cancel prompt describing them, fetches
    ''' a new update system when one of the updates replaces it, and launches the update system.
    ''' Returns True only after the launch call returns. Returns False when nothing applies, the
    ''' user cancels, the copy fails or the launch throws. Unlike アップデートを実行, it does not exit the
    ''' application.
    ''' </summary>
    Private Shared Function アップデートを実行_自動アップデート_共通(プログラムのみ As Boolean, 準自動アップデート As Boolean) As Boolean
        Dim updatesystemPar As String
        Dim updates As IxleTia.DalrorioCloudService.アップデート()

        '自動アップデートの場合のチェック
        If 準自動アップデート Then

            ' The first word encodes both flags, giving four possible values, and the quoted
            ' Dalrorio.exe path follows so that a path with spaces stays one argument.
            ' Semi-automatic, program only gives SemiAutoUpdateProgramRestart followed by the
            ' quoted path.
            If プログラムのみ Then
                updatesystemPar = "SemiAutoUpdateProgramRestart """ & Application.StartupPath & "\Dalrorio.exe"""
            Else
                updatesystemPar = "SemiAutoUpdateRestart """ & Application.StartupPath & "\Dalrorio.exe"""
            End If


            updates = DalrorioCloud.UpdateCheck_準自動アップデート(プログラムのみ)

        Else

            If プログラムのみ Then
                updatesystemPar = "AutoUpdateProgramRestart """ & Application.StartupPath & "\Dalrorio.exe"""
            Else
                updatesystemPar = "AutoUpdateRestart """ & Application.StartupPath & "\Dalrorio.exe"""
            End If


            updates = DalrorioCloud.UpdateCheck_自動アップデート(プログラムのみ)

        End If


        ' Nothing and an empty array both mean there is no applicable update, so no prompt is
        ' shown.
        If updates Is Nothing OrElse updates.Count = 0 Then

            Return False

        End If

        Dim UpdateMessage As String = "最新のナレローにアップデートします"

        Dim UpdateDetail As String
        ' The description comes from a second service call. スタッフ専用 is False, so the text carries
        ' no ID or type suffix.
        If 準自動アップデート Then
            UpdateDetail = DalrorioCloud.Get準自動アップデートメッセージ(プログラムのみ, False)
        Else
            UpdateDetail = DalrorioCloud.Get自動アップデートメッセージ(プログラムのみ, False)
        End If

        If UpdateDetail <> "" Then
            UpdateMessage &= vbCrLf & vbCrLf & "【アップデートの内容】" & vbCrLf & UpdateDetail
        End If

        ' Cancelling or closing the prompt ends the method here, before anything is downloaded or
        ' launched.
        If MsgBox(UpdateMessage, vbOKCancel) <> MsgBoxResult.Ok Then Return False

        'アップデートがある場合、それがValraDexに含まれていて、アップデートシステムがダウンロードされていない場合はダウンロードする
        If Dalrorio.Deployment = False AndAlso updates.Where(Function(x) x.アップデート区分 = UpdateType.ProgramData AndAlso x.ブロブ名 = "ValraDex.exe").Count <> 0 Then
            If DalrorioCloud.アップデートシステムをダウンロード() = False Then Return False
        End If

        'アップデートがある場合、それがNareroDeploymentに含まれていて、アップデートシステムがダウンロードされていない場合はダウンロードする
        If Dalrorio.Deployment AndAlso updates.Where(Function(x) x.アップデート区分 = UpdateType.ProgramData AndAlso x.ブロブ名 = "DalrorioDeployment.exe").Count <> 0 Then
            If DalrorioCloud.DalrorioDeploymentをダウンロード() = False Then Return False
        End If


        Try

            'アップデートシステムを起動（アップデートを実行する）
            Dalrorio.UpdateSystem実行(updatesystemPar, False)      'アップデートシステムはファイルの上書きを行う。上書きが完了すると表示名がアップデートシステムから参照して生成されたものに更新される

            Return True

        Catch ex As Exception

            ' Any exception from the launch is reported only as False, and the exception itself is
            ' discarded.
            Return False     'アップデートは行われなかった

        End Try

    End Function

    Public Shared Function UpdateCheck_自動アップデート(プログラムのみ As Boolean) As DalrorioCloudService.アップデート()
        Return UpdateCheck_自動アップデート_共通(プログラムのみ, False)
    End Function
    Public Shared Function UpdateCheck_準自動アップデート(プログラムのみ As Boolean) As DalrorioCloudService.アップデート()
        Return UpdateCheck_自動アップデート_共通(プログラムのみ, True)
    End Function

    ''' <summary>
    ''' Builds the map the service compares against. Key "" carries the program's last sync time,
    ''' and unless only the program is checked, each non-cloud subject ID maps to that subject's
    ''' sync time. Dictionary.Add throws on a repeated key, so subject IDs must be distinct and
    ''' never "".
    ''' </summary>
    Public Shared Function UpdateCheck_自動アップデート_共通(プログラムのみ As Boolean, 準自動アップデート As Boolean) As DalrorioCloudService.アップデート()

        'アップデート確認
        Dim SubjectAply As New Dictionary(Of String, DateTime?)
        SubjectAply.Add("", Dalrorio.ProgramSyncTime)
        If プログラムのみ = False Then
            For Each sid In IxleTia.Dalrorio.科目c.科目ID_クラウドを除く
                Dim sb As 科目 = Dalrorio.科目c.FindBy科目ID(sid)
                SubjectAply.Add(sid, sb.SubjectSyncTime)
            Next
        End If

        Dim U As DalrorioCloudService.アップデート() = Nothing

        Dim sc As New ServiceClientRun
        Do
            Try
                If 準自動アップデート Then
                    ' RunFunc1 receives the service method, the sync-time map and a localized
                    ' text. The AddressOf expression is evaluated again on every pass of the loop.
                    U = sc.RunFunc1(AddressOf DalrorioCloud.Service.Get準自動アップデート, SubjectAply, IxleTia.CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & IxleTia.CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString"))
                Else
                    U = sc.RunFunc1(AddressOf DalrorioCloud.Service.Get自動アップデート, SubjectAply, IxleTia.CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & IxleTia.CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString"))
                End If
            Catch ex As IxleTia.ServiceClientRunException
                ' A ServiceClientRunException restarts the same request; Exit Do is reached only
                ' after a call completes without an exception.
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        Return U
    End Function

    Public Shared Function Get自動アップデートメッセージ(プログラムのみ As Boolean, スタッフ専用 As Boolean) As String
        Return Get自動アップデートメッセージ_共通(プログラムのみ, スタッフ専用, False)
    End Function
    Public Shared Function Get準自動アップデートメッセージ(プログラムのみ As Boolean, スタッフ専用 As Boolean) As String
        Return Get自動アップデートメッセージ_共通(プログラムのみ, スタッフ専用, True)
    End Function

    ''' <summary>
    ''' Uses the same sync-time map and retry loop as UpdateCheck_自動アップデート_共通, but calls the
    ''' service's message variants and formats the returned updates into one text.
    ''' </summary>
    Private Shared Function Get自動アップデートメッセージ_共通(プログラムのみ As Boolean, スタッフ専用 As Boolean, 準自動アップデート As Boolean) As String
        'アップデート確認
        Dim SubjectAply As New Dictionary(Of String, DateTime?)
        SubjectAply.Add("", Dalrorio.ProgramSyncTime)
        If プログラムのみ = False Then

            For Each sid In IxleTia.Dalrorio.科目c.科目ID_クラウドを除く
                Dim sb As 科目 = Dalrorio.科目c.FindBy科目ID(sid)
                SubjectAply.Add(sid, sb.SubjectSyncTime)
            Next
        End If

        Dim U As DalrorioCloudService.アップデート()

        Dim sc As New ServiceClientRun
        Do
            Try
                If 準自動アップデート Then
                    U = sc.RunFunc1(AddressOf DalrorioCloud.Service.Get準自動アップデート_メッセージ用, SubjectAply, IxleTia.CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & IxleTia.CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString"))
                Else
                    U = sc.RunFunc1(AddressOf DalrorioCloud.Service.Get自動アップデート_メッセージ用, SubjectAply, IxleTia.CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & IxleTia.CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString"))

                End If
            Catch ex As IxleTia.ServiceClientRunException
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        Dim s As String = ""
        ' Entries appear in ascending アップデートID order. An update whose アップデート概要 is empty is skipped
        ' entirely, even when it has a detail text.
        For Each update In From x In U Order By x.アップデートID
            Dim sa As String = ""
            ' Staff mode appends an identifying suffix after the summary. ID 12, type QuestionData
            ' and subject "S1" give "（ID:12 Type:QuestionData S1）", and the subject part is
            ' omitted when 科目ID is "".
            If スタッフ専用 Then
                Dim ty = CommonCode.GetEnumNameFromEnumValue(Of UpdateType)(update.アップデート区分)
                sa &= "（ID:" & update.アップデートID & " Type:" & ty
                If update.科目ID <> "" Then
                    sa &= " " & update.科目ID
                End If
                sa &= "）"
            End If
            If update.アップデート概要 <> "" Then
                ' A blank line separates entries, and a non-empty detail follows its summary on
                ' the next line.
                If s <> "" Then s &= vbCrLf & vbCrLf
                s &= update.アップデート概要 & sa
                If update.アップデート詳細 <> "" Then s &= vbCrLf & update.アップデート詳細
            End If
        Next
        Return s
    End Function


    ''' <summary>
    ''' Fetches the update system's exe, config and xml into the AdminData folder, then passes a
    ''' FileCopy2 command to AdminActionManager. The command targets the folder of the installed
    ''' ValraDex executable. In development nothing is downloaded and success is reported.
    ''' </summary>
    Private Shared Function アップデートシステムをダウンロード()

        If Dalrorio.IsDevelopment Then
            Return True
        End If


        'ダウンロード待機ダイアログを表示
        Dim w As New WaitingForm
        w.msg.Text = CommonCode.GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122163214012", "IxleTia.LocalizeResourceString")
        w.Show()
        w.Refresh()

        'アップデートシステムをダウンロード
        Try
            ' Download errors are not caught in this method; they reach the caller after Finally
            ' has closed the form.
            DownloadFileFromBlob(DalrorioCloudContainerType.programfiles, "ValraDex.exe", Dalrorio.GetPath(DalrorioPath.AdminData, "") & "\ValraDex.exe")
            DownloadFileFromBlob(DalrorioCloudContainerType.programfiles, "ValraDex.exe.config", Dalrorio.GetPath(DalrorioPath.AdminData, "") & "\ValraDex.exe.config")
            DownloadFileFromBlob(DalrorioCloudContainerType.programfiles, "ValraDex.xml", Dalrorio.GetPath(DalrorioPath.AdminData, "") & "\ValraDex.xml")
        Finally
            w.Close()
        End Try

        '管理者権限を使用して[ダウンロードフォルダ\アップデートシステム]から[プログラムフォルダ]へ上書き
        Dim AdminDataFolder As String = """" & Dalrorio.GetPath(DalrorioPath.AdminData, "") & """"
        Dim ProgramFolder As String = """" & Path.GetDirectoryName(Dalrorio.GetPath(DalrorioPath.ValraDex_exe, "")) & """"
        Dim CopyFiles As String = "ValraDex.exe,ValraDex.exe.config,ValraDex.xml"
        Dim DeleteFiles As String = "ValraDex.exe,ValraDex.exe.config,ValraDex.xml"

        Dim command As String = "FileCopy2 " & AdminDataFolder & " " & ProgramFolder & " " & CopyFiles & " " & DeleteFiles

        Dim r As String
        Try
            ' Any exception, including a cancellation, becomes False, and the caller then abandons
            ' the update.
            Dalrorio.AdminActionManager.AdminAction実行(command)       '管理者操作の実行（エラーはすべて例外として発生）
        Catch ex As Exception
            'キャンセル（エラーを含む）
            Return False
        End Try

        '成功
        Return True
    End Function

    ''' <summary>
    ''' Follows the same sequence as アップデートシステムをダウンロード for the deployment tool's three files, which
    ''' are copied to the folder of the configured DalrorioDeployment executable.
    ''' </summary>
    Private Shared Function DalrorioDeploymentをダウンロード()

        If Dalrorio.IsDevelopment Then
            Return True
        End If


        'ダウンロード待機ダイアログを表示
        Dim w As New WaitingForm
        w.msg.Text = CommonCode.GetResourceString("r161119172358631", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122163214012", "IxleTia.LocalizeResourceString")
        w.Show()
        w.Refresh()

        'DalrorioDeploymentをダウンロード
        Try
            DownloadFileFromBlob(DalrorioCloudContainerType.programfiles, "DalrorioDeployment.exe", Dalrorio.GetPath(DalrorioPath.AdminData, "") & "\DalrorioDeployment.exe")
            DownloadFileFromBlob(DalrorioCloudContainerType.programfiles, "DalrorioDeployment.exe.config", Dalrorio.GetPath(DalrorioPath.AdminData, "") & "\DalrorioDeployment.exe.config")
            DownloadFileFromBlob(DalrorioCloudContainerType.programfiles, "DalrorioDeployment.xml", Dalrorio.GetPath(DalrorioPath.AdminData, "") & "\DalrorioDeployment.xml")
        Finally
            w.Close()
        End Try

        '管理者権限を使用して[ダウンロードフォルダ\アップデートシステム]から[プログラムフォルダ]へ上書き
        Dim AdminDataFolder As String = """" & Dalrorio.GetPath(DalrorioPath.AdminData, "") & """"
        Dim ProgramFolder As String = """" & Path.GetDirectoryName(Dalrorio.GetPath(DalrorioPath.DalrorioDeployment_exe, "")) & """"
        Dim CopyFiles As String = "DalrorioDeployment.exe,DalrorioDeployment.exe.config,DalrorioDeployment.xml"
        Dim DeleteFiles As String = "DalrorioDeployment.exe,DalrorioDeployment.exe.config,DalrorioDeployment.xml"

        Dim command As String = "FileCopy2 " & AdminDataFolder & " " & ProgramFolder & " " & CopyFiles & " " & DeleteFiles

        Dim r As String
        Try
            Dalrorio.AdminActionManager.AdminAction実行(command)       '管理者操作の実行（エラーはすべて例外として発生）
        Catch ex As Exception
            'キャンセル（エラーを含む）
            Return False
        End Try

        '成功
        Return True
    End Function

#Region "アップデートの関数（2012.12.10)"

    ''' <summary>
    ''' アップデートを実行する（影響がない場合はブロック再起動無し）
    ''' </summary>
    Public Shared Async Function アップデートを実行(プログラムのみ As Boolean, Optional プログラムのみでもアップデート不要メッセージを表示する As Boolean = False) As Task

        ' Interactive update: collects program updates and, unless only the program is requested,
        ' subject updates. It tells the user when there is nothing to do, fetches a new update
        ' system if needed, then launches it and exits. The restart argument has the same form as
        ' in the automatic path, without the Auto or SemiAuto prefix.
        Dim updatesystemPar As String

        If プログラムのみ Then
            updatesystemPar = "UpdateProgramRestart """ & Application.StartupPath & "\Dalrorio.exe"""
        Else
            updatesystemPar = "UpdateRestart """ & Application.StartupPath & "\Dalrorio.exe"""
        End If

        ' Awaited, so the UI thread keeps handling messages while the checks' waiting forms are
        ' shown.
        Dim updates As DalrorioCloudService.アップデート() = Await DalrorioCloud.UpdateCheck(プログラムのみ)

        If updates Is Nothing OrElse updates.Count = 0 Then
            ' With nothing to update, the "no update" message is shown unless this is a
            ' program-only check whose caller did not ask for it; in that case the empty branch
            ' shows nothing.
            If プログラムのみ AndAlso プログラムのみでもアップデート不要メッセージを表示する = False Then

            Else
                MsgBox(CommonCode.GetResourceString("r161122162832650", "IxleTia.LocalizeResourceString"), MsgBoxStyle.SystemModal)
            End If
            Exit Function
        End If

        'アップデートがある場合、それがValraDexに含まれていて、アップデートシステムがダウンロードされていない場合はダウンロードする
        If Dalrorio.Deployment = False AndAlso updates.Where(Function(x) x.アップデート区分 = UpdateType.ProgramData AndAlso x.ブロブ名 = "ValraDex.exe").Count <> 0 Then
            ' A failed or cancelled copy ends the method without a message and before the launch.
            If DalrorioCloud.アップデートシステムをダウンロード() = False Then Exit Function
        End If

        'アップデートがある場合、それがNareroDeploymentに含まれていて、アップデートシステムがダウンロードされていない場合はダウンロードする
        If Dalrorio.Deployment AndAlso updates.Where(Function(x) x.アップデート区分 = UpdateType.ProgramData AndAlso x.ブロブ名 = "DalrorioDeployment.exe").Count <> 0 Then
            If DalrorioCloud.DalrorioDeploymentをダウンロード() = False Then Exit Function
        End If

        Try

            'アップデートシステムを起動（アップデートを実行する）
            Dalrorio.UpdateSystem実行(updatesystemPar, False)      'アップデートシステムはファイルの上書きを行う。上書きが完了すると表示名がアップデートシステムから参照して生成されたものに更新される

            ' Exits right after starting the update system, which, per the comment above,
            ' overwrites program files.
            Application.Exit()

        Catch ex As Exception
            ' A launch failure surfaces as an ArgumentException that includes the original
            ' message, and the application keeps running.
            Throw New ArgumentException("アップデートシステムを起動できませんでした" & vbCrLf & ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' アップデートをチェックする
    ''' </summary>
    Public Shared Async Function UpdateCheck(プログラムのみ As Boolean) As Task(Of DalrorioCloudService.アップデート())

        ' Program updates come first in the result, followed by subject updates in subject order.
        Dim list As New List(Of DalrorioCloudService.アップデート)

        'プログラムデータのチェック
        list.AddRange(Await UpdateProgramCheck())

        ' Program-only checks skip the per-subject queries entirely.
        If プログラムのみ = True Then Return list.ToArray

        list.AddRange(Await UpdateSubjectCheck(Dalrorio.科目c.科目ID_クラウドを除く))

        Return list.ToArray

    End Function

    ''' <summary>
    ''' Sends one ProgramData query for updates against Dalrorio.ProgramSyncTime, with Nothing as
    ''' the subject argument. A waiting form stays up until the query completes.
    ''' </summary>
    Private Async Shared Function UpdateProgramCheck() As Task(Of DalrorioCloudService.アップデート())

        Dim list As New List(Of DalrorioCloudService.アップデート)

        Dim w As New WaitingForm
        w.msg.Text = CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString")
        w.Show()
        w.Refresh()

        Dim sc As New ServiceClientRun

        Do
            Try
                list.AddRange(Await sc.RunFunc3Async(AddressOf DalrorioCloud.Service.GetアップデートAsync, DalrorioCloudService.UpdateType.ProgramData, CStr(Nothing), Dalrorio.ProgramSyncTime, ""))
            Catch ex As ServiceClientRunException
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        w.Close()

        Return list.ToArray

    End Function

    ''' <summary>
    ''' For each subject, sends three queries against that subject's own sync time: content updates,
    ''' content deletions and question data. The waiting form names the subject being checked.
    ''' </summary>
    Private Async Shared Function UpdateSubjectCheck(SubjectID() As String) As Task(Of DalrorioCloudService.アップデート())


        Dim list As New List(Of DalrorioCloudService.アップデート)

        Dim w As New WaitingForm
        w.msg.Text = CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "："
        w.Show()
        w.Refresh()

        Dim vbubs As DalrorioCloudService.アップデート() = Nothing                       'VBU：フォルダのアップデート

        For Each sid As String In SubjectID

            w.msg.Text = CommonCode.GetResourceString("r161120054718465", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString") & "(" & sid & ")"
            w.Refresh()

            Dim sb As 科目 = Dalrorio.科目c.FindBy科目ID(sid)

            Dim sc As New ServiceClientRun

            ' The retry loop wraps all three queries for the current subject together, and then
            ' moves on to the next subject.
            Do
                Try

                    '科目内容をアップデート

                    list.AddRange(Await sc.RunFunc3Async(AddressOf DalrorioCloud.Service.GetアップデートAsync, DalrorioCloudService.UpdateType.SubjectData, sid, sb.SubjectSyncTime, ""))


                    '削除された科目内容を削除

                    list.AddRange(Await sc.RunFunc3Async(AddressOf DalrorioCloud.Service.GetアップデートAsync, DalrorioCloudService.UpdateType.SubjectDataDelete, sid, sb.SubjectSyncTime, ""))


                    '問題データを更新

                    list.AddRange(Await sc.RunFunc3Async(AddressOf DalrorioCloud.Service.GetアップデートAsync, DalrorioCloudService.UpdateType.QuestionData, sid, sb.SubjectSyncTime, ""))


                Catch ex As ServiceClientRunException
                    Continue Do
                Catch ex As Exception
                    Throw ex
                End Try
                Exit Do
            Loop

        Next

        w.Close()

        Return list.ToArray
    End Function

#End Region

#Region "アップデート情報の登録"

    ''' <summary>
    ''' アップデート情報を登録する（管理者専用）
    ''' </summary>
    ''' <param name="アップデート"></param>
    Public Shared Async Function アップデート情報を登録(アップデート() As DalrorioCloudService.アップデート) As Task

        '自動アップデート=Nothingの場合、Falseを設定する
        For Each update In アップデート
            ' Replaces a missing 自動アップデート with False on the caller's own objects before sending,
            ' so the caller's array is changed too.
            If update.自動アップデート.HasValue = False Then update.自動アップデート = False
        Next

        Dim sc As New ServiceClientRun

        Do
            Try
                ' All records go to the service in one AddRange call; a ServiceClientRunException
                ' resends the whole array.
                Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.AddRangeアップデートAsync, アップデート, CommonCode.GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString"))
            Catch ex As ServiceClientRunException
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop


    End Function

#End Region

#Region "問題情報のアップロード"
    ''' <summary>
    ''' アップロードする問題を問題IDの配列で指定する
    ''' </summary>
    ''' <param name="問題ID"></param>
    Public Shared Async Function 問題アップロードBy問題ID(問題ID() As Integer, アップデートしない As Boolean) As Task

        'QuestionDataを作成する
        Dim psアップデート情報入力 As New psアップデート情報入力
        ' Not binds looser than =, so the upload stops unless the dialog returns OK. When
        ' アップデートしない is True, the dialog is never shown and no update record is registered later.
        If アップデートしない = False AndAlso Not psアップデート情報入力.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Function

        Dim w As New WaitingForm
        w.msg.Text = "問題情報をアップロードしています"
        w.Show()
        w.Refresh()

        Dim updates As New List(Of DalrorioCloudService.アップデート)

        'QuestionDataを作成（問題を更新）
        Dim msubjectid As String = Dalrorio.科目.科目ID
        Dim QD As DalrorioCloudService.QuestionData = Dalrorio.科目.DalrorioCloudQuestionData

        Dim sc As New ServiceClientRun

        Do
            Try
                ' For each question, its rows are first cleared from eight tables and then
                ' re-added from QD, so rows removed locally disappear remotely as well. The add
                ' order is the reverse of the clear order, running from 問題 to 関連問題.
                For Each id In 問題ID

                    '問題データをクリア（更新があった場合にレコードを削除するため）
                    w.msg.Text = "関連問題をクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear関連問題Async, msubjectid, id, "")

                    w.msg.Text = "問題エリアをクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear問題エリアAsync, msubjectid, id, "")

                    w.msg.Text = "問題スライドをクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear問題スライドAsync, msubjectid, id, "")

                    w.msg.Text = "設問設定をクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear設問設定Async, msubjectid, id, "")

                    w.msg.Text = "設問基準をクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear設問基準Async, msubjectid, id, "")

                    w.msg.Text = "設問判定をクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear設問判定Async, msubjectid, id, "")

                    w.msg.Text = "設問をクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear設問Async, msubjectid, id, "")

                    w.msg.Text = "問題をクリアしています：" & id
                    w.Refresh()

                    Await sc.RunSub2Async(AddressOf DalrorioCloud.Service.Clear問題Async, msubjectid, id, "")

                    w.msg.Text = "問題を追加しています：" & id
                    w.Refresh()

                    ' FirstOrDefault yields Nothing when QD holds no 問題 with this ID.
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.Add問題Async, (From x In QD.問題 Where x.問題ID = id).FirstOrDefault(), "")

                    w.msg.Text = "設問を追加しています：" & id
                    w.Refresh()

                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問Async, (From x In QD.設問 Where x.問題ID = id).ToArray, "")

                    w.msg.Text = "設問判定を追加しています：" & id
                    w.Refresh()

                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問判定Async, (From x In QD.設問判定 Where x.問題ID = id).ToArray, "")

                    w.msg.Text = "設問基準を追加しています：" & id
                    w.Refresh()

                    Dim sekj As DalrorioCloudService.設問基準() = (From x In QD.設問基準 Where x.問題ID = id).ToArray
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問基準Async, sekj, "")

                    w.msg.Text = "設問設定を追加しています：" & id
                    w.Refresh()

                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問設定Async, (From x In QD.設問設定 Where x.問題ID = id).ToArray, "")

                    w.msg.Text = "問題スライドを追加しています：" & id
                    w.Refresh()

                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange問題スライドAsync, (From x In QD.問題スライド Where x.問題ID = id).ToArray, "")

                    w.msg.Text = "問題エリアを追加しています：" & id
                    w.Refresh()

                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange問題エリアAsync, (From x In QD.問題エリア Where x.問題ID = id).ToArray, "")

                    w.msg.Text = "関連問題を追加しています：" & id
                    w.Refresh()

                    ' Related questions are selected by their source question ID; links from other
                    ' questions to this one are not part of this upload.
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange関連問題Async, (From x In QD.関連問題 Where x.関連元の問題ID = id).ToArray, "")

                Next
            Catch ex As ServiceClientRunException
                ' A ServiceClientRunException restarts the For loop from the first ID, clearing
                ' and re-adding every question in the list again.
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop

        If アップデートしない = False Then

            ' One QuestionData update record for the subject, built from the dialog's input, is
            ' registered only after every question has been uploaded.
            Dim p As DalrorioCloudService.アップデート = psアップデート情報入力.Getアップデート(DalrorioCloudService.UpdateType.QuestionData, msubjectid, "", "")
            updates.Add(p)

            w.msg.Text = CommonCode.GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString")
            w.Refresh()

            Await DalrorioCloud.アップデート情報を登録(updates.ToArray)

        End If

        w.Close()

    End Function

    ''' <summary>
    ''' アップロードする問題を科目別に指定する
    ''' </summary>
    ''' <param name="SubjectsID"></param>
    Public Shared Async Function 問題アップロードBy科目ID(SubjectsID() As String, アップデートしない As Boolean) As Task

        'QuestionDataを作成する
        Dim psアップデート情報入力 As New psアップデート情報入力
        If アップデートしない = False AndAlso Not psアップデート情報入力.ShowDialog = Windows.Forms.DialogResult.OK Then Exit Function

        Dim w As New WaitingForm
        w.msg.Text = "問題情報をアップロードしています"
        w.Show()
        w.Refresh()

        Dim updates As New List(Of DalrorioCloudService.アップデート)

        ' Each subject is handled on its own: eleven tables are cleared by subject ID and then
        ' refilled from that subject's QuestionData, filtered to the subject. 学習分野, 評価スキル, 評価タスク
        ' and 問題 are added before the question's dependent tables, and 関連問題 comes last.
        For Each id In SubjectsID

            '科目情報の取得（QuestionDataに科目IDを含める）
            Dim msubjectid As String = id
            Dim sb As 科目 = Dalrorio.科目c.FindBy科目ID(msubjectid)
            ' 科目マスター supplies only the subject name shown in the progress text.
            Dim BS As 科目マスター = sb.科目マスター
            Dim QD As DalrorioCloudService.QuestionData = sb.DalrorioCloudQuestionData

            Dim sc As New ServiceClientRun

            ' A ServiceClientRunException restarts this subject's full clear-and-add sequence;
            ' subjects already finished are not repeated.
            Do
                Try

                    '学習分野をクリアする
                    w.msg.Text = "学習分野をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear学習分野Async, msubjectid, "")


                    '評価スキルをクリアする
                    w.msg.Text = "評価スキルをクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear評価スキルAsync, msubjectid, "")


                    '評価タスクをクリアする
                    w.msg.Text = "評価タスクをクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear評価タスクAsync, msubjectid, "")


                    '関連問題をクリアする
                    w.msg.Text = "関連問題をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear関連問題By科目IDAsync, msubjectid, "")


                    '問題エリアをクリアする
                    w.msg.Text = "問題エリアをクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear問題エリアBy科目IDAsync, msubjectid, "")


                    '問題スライドをクリアする
                    w.msg.Text = "問題スライドをクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear問題スライドBy科目IDAsync, msubjectid, "")


                    '設問設定をクリアする
                    w.msg.Text = "設問設定をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear設問設定By科目IDAsync, msubjectid, "")


                    '設問基準をクリアする
                    w.msg.Text = "設問基準をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear設問基準By科目IDAsync, msubjectid, "")


                    '設問判定をクリアする
                    w.msg.Text = "設問判定をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear設問判定By科目IDAsync, msubjectid, "")


                    '設問をクリアする
                    w.msg.Text = "設問をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear設問By科目IDAsync, msubjectid, "")

                    '問題をクリアする
                    w.msg.Text = "問題をクリアしています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunSub1Async(AddressOf DalrorioCloud.Service.Clear問題By科目IDAsync, msubjectid, "")


                    '学習分野を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "学習分野を追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange学習分野Async, QD.学習分野.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '評価スキルを追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "評価スキルを追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange評価スキルAsync, QD.評価スキル.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '評価タスクを追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "評価タスクを追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange評価タスクAsync, QD.評価タスク.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '問題を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "問題を追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange問題Async, QD.問題.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '設問を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "設問を追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問Async, QD.設問.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '設問判定を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "設問判定を追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問判定Async, QD.設問判定.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '設問基準を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "設問基準を追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問基準Async, QD.設問基準.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '設問設定を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "設問設定を追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange設問設定Async, QD.設問設定.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '問題スライドを追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "問題スライドを追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange問題スライドAsync, QD.問題スライド.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '問題エリアを追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "問題エリアを追加しています：" & BS.科目名
                    w.Refresh()
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange問題エリアAsync, QD.問題エリア.Where(Function(x) x.科目ID = msubjectid).ToArray, "")


                    '関連問題を追加する（QuestionDataに科目IDを含める）
                    w.msg.Text = "関連問題を追加しています：" & BS.科目名
                    w.Refresh()
                    ' Filtered on the source subject ID, just as the per-question upload filters
                    ' on the source question ID.
                    Await sc.RunFunc1Async(AddressOf DalrorioCloud.Service.AddRange関連問題Async, QD.関連問題.Where(Function(x) x.関連元の科目ID = msubjectid).ToArray, "")

                Catch ex As ServiceClientRunException
                    Continue Do
                Catch ex As Exception
                    Throw ex
                End Try
                Exit Do
            Loop

            If アップデートしない = False Then
                ' One update record per subject is collected here; the records are registered
                ' together, in one call, after all subjects are uploaded.
                Dim p As DalrorioCloudService.アップデート = psアップデート情報入力.Getアップデート(DalrorioCloudService.UpdateType.QuestionData, msubjectid, "", "")
                updates.Add(p)
            End If

        Next


        If アップデートしない = False Then

            w.msg.Text = CommonCode.GetResourceString("r161120054703795", "IxleTia.LocalizeResourceString") & "：" & CommonCode.GetResourceString("r161122162936109", "IxleTia.LocalizeResourceString")
            w.Refresh()

            Await DalrorioCloud.アップデート情報を登録(updates.ToArray)
        End If

        w.Close()

    End Function


#End Region


End Class
