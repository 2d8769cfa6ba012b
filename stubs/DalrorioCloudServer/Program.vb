' A small working replacement of the Dalrorio cloud service (the WCF service IDalrorioCloudService
' that Dalrorio.exe and ValraDex.exe call through DalrorioCloudServiceClient). It serves only the
' operations those programs call, on http://127.0.0.1:18080/DalrorioCloudService, and keeps its data
' as XML files (one per table) in the folder named on its command line, so what one call stores a
' later call returns. It checks the account the programs send. As a licence server's stand-in, it
' refuses every licence operation (シリアル and 認証 lookups and changes).
' Start: mono DalrorioCloudServer.exe <dataDir>   (prints "ready" once listening)
Imports System.IO
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports DalrorioCloudServer.DalrorioCloudService

Module Program
    Sub Main(args As String())
        CloudService.データフォルダ = args(0)
        Directory.CreateDirectory(args(0))
        Dim text As New TextMessageEncodingBindingElement(MessageVersion.Soap12WSAddressing10, System.Text.Encoding.UTF8)
        text.ReaderQuotas = Xml.XmlDictionaryReaderQuotas.Max
        Dim http As New HttpTransportBindingElement With {.MaxReceivedMessageSize = Integer.MaxValue, .MaxBufferSize = Integer.MaxValue, .HostNameComparisonMode = HostNameComparisonMode.Exact}
        Dim host As New ServiceHost(GetType(CloudService), New Uri("http://127.0.0.1:18080/DalrorioCloudService"))
        host.AddServiceEndpoint(GetType(CloudService), New CustomBinding(text, http), "")
        host.Description.Behaviors.Add(New 障害を返す)
        host.Open()
        Console.WriteLine("ready")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

''' <summary>
''' Mono's dispatcher answers every exception with InternalServiceFault; this sends a FaultException's
''' own code and reason (LoginException, LicenceRefused) to the caller, as WCF does.
''' </summary>
Public Class 障害を返す
    Implements IServiceBehavior, IErrorHandler

    Public Sub ApplyDispatchBehavior(d As ServiceDescription, host As ServiceHostBase) Implements IServiceBehavior.ApplyDispatchBehavior
        For Each cd As ChannelDispatcher In host.ChannelDispatchers
            cd.ErrorHandlers.Add(Me)
        Next
    End Sub

    Public Sub ProvideFault(ex As Exception, version As MessageVersion, ByRef fault As Message) Implements IErrorHandler.ProvideFault
        Dim fe = TryCast(ex, FaultException)
        If fe IsNot Nothing Then fault = Message.CreateMessage(version, fe.CreateMessageFault(), fe.Action)
    End Sub

    Public Function HandleError(ex As Exception) As Boolean Implements IErrorHandler.HandleError
        Return False
    End Function

    Public Sub AddBindingParameters(d As ServiceDescription, host As ServiceHostBase, e As ObjectModel.Collection(Of ServiceEndpoint), p As BindingParameterCollection) Implements IServiceBehavior.AddBindingParameters
    End Sub

    Public Sub Validate(d As ServiceDescription, host As ServiceHostBase) Implements IServiceBehavior.Validate
    End Sub
End Class

''' <summary>
''' The contract's name, namespace, operation and parameter names equal the client's, so the actions
''' (http://tempuri.org/IDalrorioCloudService/...) match. One instance serves the calls one at a time.
''' </summary>
<ServiceContract(Name:="IDalrorioCloudService")>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Public Class CloudService
    Public Shared データフォルダ As String

    Private Shared Function 読む(Of T)() As T()
        Dim p = Path.Combine(データフォルダ, GetType(T).Name & ".xml")
        If Not File.Exists(p) Then Return New T() {}
        Using s = File.OpenRead(p)
            Return CType(New DataContractSerializer(GetType(T())).ReadObject(s), T())
        End Using
    End Function

    Private Shared Sub 書く(Of T)(行() As T)
        Using s = File.Create(Path.Combine(データフォルダ, GetType(T).Name & ".xml"))
            Call New DataContractSerializer(GetType(T())).WriteObject(s, 行)
        End Using
    End Sub

    ' The account ServiceClientRun sends; another is refused with the fault code the programs handle.
    Private Shared Sub ログイン(NID As String, NPWD As String)
        If NID <> "dalrorio" OrElse NPWD <> "YOUR_PASSWORD" Then Throw New FaultException("ログインできません", New FaultCode("LoginException"))
    End Sub

    Private Shared Function ライセンス拒否(NID As String, NPWD As String) As FaultException
        ログイン(NID, NPWD)
        Return New FaultException("ライセンスの照会と変更は受け付けていません", New FaultCode("LicenceRefused"))
    End Function

    Private Shared Function 追加(Of T)(NID As String, NPWD As String, 行() As T) As T()
        ログイン(NID, NPWD)
        書く(読む(Of T)().Concat(行).ToArray)
        Return 行
    End Function

    ' A row belongs to one of the subjects and, when 問題ID is given and the row has a question, to one
    ' of those questions (関連問題 by its 関連元 keys).
    Private Shared Function 該当(x As Object, 科目ID As String(), 問題ID As Integer()) As Boolean
        Dim 前 = If(TypeOf x Is 関連問題, "関連元の", "")
        Dim q = x.GetType.GetProperty(前 & "問題ID")?.GetValue(x)
        Return 科目ID.Contains(CStr(x.GetType.GetProperty(前 & "科目ID").GetValue(x))) AndAlso
            (問題ID Is Nothing OrElse q Is Nothing OrElse 問題ID.Contains(CInt(q)))
    End Function

    Private Shared Function 抽出(Of T)(科目ID As String(), Optional 問題ID As Integer() = Nothing) As T()
        Return 読む(Of T)().Where(Function(x) 該当(x, 科目ID, 問題ID)).ToArray
    End Function

    Private Shared Sub クリア(Of T)(NID As String, NPWD As String, 科目ID As String, Optional 問題ID As Integer() = Nothing)
        ログイン(NID, NPWD)
        書く(読む(Of T)().Where(Function(x) Not 該当(x, {科目ID}, 問題ID)).ToArray)
    End Sub

    Private Shared Function 問題データ(NID As String, NPWD As String, 科目ID As String(), Optional 問題ID As Integer() = Nothing) As QuestionData
        ログイン(NID, NPWD)
        Return New QuestionData With {
            .問題 = 抽出(Of 問題)(科目ID, 問題ID), .問題エリア = 抽出(Of 問題エリア)(科目ID, 問題ID),
            .問題スライド = 抽出(Of 問題スライド)(科目ID, 問題ID), .学習分野 = 抽出(Of 学習分野)(科目ID),
            .設問 = 抽出(Of 設問)(科目ID, 問題ID), .設問判定 = 抽出(Of 設問判定)(科目ID, 問題ID),
            .設問基準 = 抽出(Of 設問基準)(科目ID, 問題ID), .設問設定 = 抽出(Of 設問設定)(科目ID, 問題ID),
            .評価スキル = 抽出(Of 評価スキル)(科目ID), .評価タスク = 抽出(Of 評価タスク)(科目ID),
            .関連問題 = 抽出(Of 関連問題)(科目ID, 問題ID)}
    End Function

    ' An update for the subject ("" or Nothing = the programme) registered after the given sync time.
    Private Shared Function 同期後(x As アップデート, 科目ID As String, 最新同期時刻 As Date?) As Boolean
        Return If(x.科目ID, "") = If(科目ID, "") AndAlso
            (最新同期時刻 Is Nothing OrElse x.アップデート時刻.GetValueOrDefault > 最新同期時刻.Value)
    End Function

    Private Shared Function 自動(NID As String, NPWD As String, 科目ID_最新同期時刻 As Dictionary(Of String, Date?), 準自動 As Boolean) As アップデート()
        ログイン(NID, NPWD)
        Return 読む(Of アップデート)().Where(Function(x) If(準自動, x.準自動アップデート, x.自動アップデート).GetValueOrDefault AndAlso
            科目ID_最新同期時刻.Any(Function(kv) 同期後(x, kv.Key, kv.Value))).ToArray
    End Function

#Region "問題データ"
    <OperationContract> Public Function GetQuestionData(NID As String, NPWD As String, 科目ID As String) As QuestionData
        Return 問題データ(NID, NPWD, {科目ID})
    End Function
    <OperationContract> Public Function GetRangeQuestionData(NID As String, NPWD As String, 科目ID As String()) As QuestionData
        Return 問題データ(NID, NPWD, 科目ID)
    End Function
    <OperationContract> Public Function GetRangeQuestionDataBy問題ID(NID As String, NPWD As String, 科目ID As String, 問題IDc As Integer()) As QuestionData
        Return 問題データ(NID, NPWD, {科目ID}, 問題IDc)
    End Function
    <OperationContract> Public Function Add問題(NID As String, NPWD As String, 問題 As 問題) As 問題
        Return 追加(NID, NPWD, {問題})(0)
    End Function
    <OperationContract> Public Function AddRange問題(NID As String, NPWD As String, 問題 As 問題()) As 問題()
        Return 追加(NID, NPWD, 問題)
    End Function
    <OperationContract> Public Function AddRange設問(NID As String, NPWD As String, 設問 As 設問()) As 設問()
        Return 追加(NID, NPWD, 設問)
    End Function
    <OperationContract> Public Function AddRange設問判定(NID As String, NPWD As String, 設問判定 As 設問判定()) As 設問判定()
        Return 追加(NID, NPWD, 設問判定)
    End Function
    <OperationContract> Public Function AddRange設問基準(NID As String, NPWD As String, 設問基準 As 設問基準()) As 設問基準()
        Return 追加(NID, NPWD, 設問基準)
    End Function
    <OperationContract> Public Function AddRange設問設定(NID As String, NPWD As String, 設問設定 As 設問設定()) As 設問設定()
        Return 追加(NID, NPWD, 設問設定)
    End Function
    <OperationContract> Public Function AddRange問題スライド(NID As String, NPWD As String, 問題スライド As 問題スライド()) As 問題スライド()
        Return 追加(NID, NPWD, 問題スライド)
    End Function
    <OperationContract> Public Function AddRange問題エリア(NID As String, NPWD As String, 問題エリア As 問題エリア()) As 問題エリア()
        Return 追加(NID, NPWD, 問題エリア)
    End Function
    <OperationContract> Public Function AddRange関連問題(NID As String, NPWD As String, 関連問題 As 関連問題()) As 関連問題()
        Return 追加(NID, NPWD, 関連問題)
    End Function
    <OperationContract> Public Function AddRange学習分野(NID As String, NPWD As String, 学習分野 As 学習分野()) As 学習分野()
        Return 追加(NID, NPWD, 学習分野)
    End Function
    <OperationContract> Public Function AddRange評価スキル(NID As String, NPWD As String, 評価スキル As 評価スキル()) As 評価スキル()
        Return 追加(NID, NPWD, 評価スキル)
    End Function
    <OperationContract> Public Function AddRange評価タスク(NID As String, NPWD As String, 評価タスク As 評価タスク()) As 評価タスク()
        Return 追加(NID, NPWD, 評価タスク)
    End Function
    <OperationContract> Public Sub Clear問題(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 問題)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear設問(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 設問)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear設問判定(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 設問判定)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear設問基準(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 設問基準)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear設問設定(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 設問設定)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear問題スライド(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 問題スライド)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear問題エリア(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 問題エリア)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear関連問題(NID As String, NPWD As String, 科目ID As String, 問題ID As Integer)
        クリア(Of 関連問題)(NID, NPWD, 科目ID, {問題ID})
    End Sub
    <OperationContract> Public Sub Clear問題By科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 問題)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear設問By科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 設問)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear設問判定By科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 設問判定)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear設問基準By科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 設問基準)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear設問設定By科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 設問設定)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear問題スライドBy科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 問題スライド)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear問題エリアBy科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 問題エリア)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear関連問題By科目ID(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 関連問題)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear学習分野(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 学習分野)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear評価スキル(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 評価スキル)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Sub Clear評価タスク(NID As String, NPWD As String, 科目ID As String)
        クリア(Of 評価タスク)(NID, NPWD, 科目ID)
    End Sub
    <OperationContract> Public Function GetRangeアイテムBy科目ID(NID As String, NPWD As String, 科目ID As String()) As アイテム()
        ログイン(NID, NPWD)
        Return 抽出(Of アイテム)(科目ID)
    End Function
    <OperationContract> Public Function Get共有問題By科目ID(NID As String, NPWD As String, 科目ID As String) As 共有問題()
        ログイン(NID, NPWD)
        Return 抽出(Of 共有問題)({科目ID})
    End Function
    <OperationContract> Public Function Get科目バージョン(NID As String, NPWD As String) As 科目バージョン()
        ログイン(NID, NPWD)
        Return 読む(Of 科目バージョン)()
    End Function
    <OperationContract> Public Function Get販売先All(NID As String, NPWD As String) As 販売先()
        ログイン(NID, NPWD)
        Return 読む(Of 販売先)()
    End Function
#End Region

#Region "アップデート"
    ' Each registered update gets the next アップデートID and, when it has none, the registration time.
    <OperationContract> Public Function AddRangeアップデート(NID As String, NPWD As String, アップデート As アップデート()) As アップデート()
        ログイン(NID, NPWD)
        Dim id = 読む(Of アップデート)().Select(Function(x) x.アップデートID).DefaultIfEmpty.Max
        For Each x In アップデート
            id += 1
            x.アップデートID = id
            If x.アップデート時刻 Is Nothing Then x.アップデート時刻 = Now
        Next
        Return 追加(NID, NPWD, アップデート)
    End Function
    <OperationContract> Public Function Getアップデート(NID As String, NPWD As String, アップデート区分 As UpdateType, 科目ID As String, 最新同期時刻 As Date?) As アップデート()
        ログイン(NID, NPWD)
        Return 読む(Of アップデート)().Where(Function(x) x.アップデート区分.GetValueOrDefault(-1) = アップデート区分 AndAlso 同期後(x, 科目ID, 最新同期時刻)).ToArray
    End Function
    <OperationContract> Public Function Get自動アップデート(NID As String, NPWD As String, 科目ID_最新同期時刻 As Dictionary(Of String, Date?)) As アップデート()
        Return 自動(NID, NPWD, 科目ID_最新同期時刻, False)
    End Function
    <OperationContract> Public Function Get準自動アップデート(NID As String, NPWD As String, 科目ID_最新同期時刻 As Dictionary(Of String, Date?)) As アップデート()
        Return 自動(NID, NPWD, 科目ID_最新同期時刻, True)
    End Function
    ' The message forms list the same updates; the caller builds the text from 概要 and 詳細.
    <OperationContract> Public Function Get自動アップデート_メッセージ用(NID As String, NPWD As String, 科目ID_最新同期時刻 As Dictionary(Of String, Date?)) As アップデート()
        Return 自動(NID, NPWD, 科目ID_最新同期時刻, False)
    End Function
    <OperationContract> Public Function Get準自動アップデート_メッセージ用(NID As String, NPWD As String, 科目ID_最新同期時刻 As Dictionary(Of String, Date?)) As アップデート()
        Return 自動(NID, NPWD, 科目ID_最新同期時刻, True)
    End Function
#End Region

#Region "ライセンス（常に拒否）"
    <OperationContract> Public Function GetシリアルByシリアルNO(NID As String, NPWD As String, シリアルNO As String) As シリアル
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Function Get認証ByシリアルNO(NID As String, NPWD As String, シリアルNO As String) As 認証()
        Throw ライセンス拒否(NID, NPWD)
    End Function
    <OperationContract> Public Sub Update認証(NID As String, NPWD As String, 認証 As 認証)
        Throw ライセンス拒否(NID, NPWD)
    End Sub
#End Region
End Class
