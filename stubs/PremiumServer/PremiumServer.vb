' A small working replacement of the premium WCF service (psService.IService) for this machine.
' It hosts the operations the program calls (psService.IServiceCalled) with ServiceHost at
' http://127.0.0.1:18081/Service over the binding that works under Mono (SOAP 1.2 text + HTTP),
' checks the service account every call carries, and keeps its data as XML files (one per data
' contract) in the folder named on the command line.
' Start: mono PremiumServer.exe <data folder>   (prints "ready" when listening)
Imports System.IO
Imports System.Runtime.Serialization
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher

Module PremiumServerMain
    Public DataFolder As String

    Sub Main(ByVal args As String())
        DataFolder = Path.GetFullPath(args(0))
        Directory.CreateDirectory(DataFolder)
        Dim host As New ServiceHost(GetType(PremiumService), New Uri("http://127.0.0.1:18081/Service"))
        host.AddServiceEndpoint(GetType(IServiceCalled), New CustomBinding(
            New TextMessageEncodingBindingElement(MessageVersion.Soap12WSAddressing10, Text.Encoding.UTF8) With {.ReaderQuotas = Xml.XmlDictionaryReaderQuotas.Max},
            New HttpTransportBindingElement With {.MaxReceivedMessageSize = Integer.MaxValue, .HostNameComparisonMode = HostNameComparisonMode.Exact}), "")
        host.Description.Behaviors.Add(New FaultCodeBehavior)
        host.Open()
        Console.WriteLine("ready")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>All stored items of one data contract (file "&lt;contract&gt;.xml").</summary>
    Function Load(Of T)() As List(Of T)
        Dim f = Path.Combine(DataFolder, GetType(T).Name & ".xml")
        If Not File.Exists(f) Then Return New List(Of T)
        Using s = File.OpenRead(f)
            Return New List(Of T)(DirectCast(New DataContractSerializer(GetType(T())).ReadObject(s), T()))
        End Using
    End Function

    Sub Save(Of T)(ByVal items As List(Of T))
        Using s = File.Create(Path.Combine(DataFolder, GetType(T).Name & ".xml"))
            Call New DataContractSerializer(GetType(T())).WriteObject(s, items.ToArray)
        End Using
    End Sub

    ''' <summary>Stores new items, numbering them after the highest stored ID.</summary>
    Function Add(Of T)(ByVal items As T(), ByVal getID As Func(Of T, Integer), ByVal setID As Action(Of T, Integer)) As T()
        Dim all = Load(Of T)()
        Dim n = If(all.Count = 0, 0, all.Max(getID))
        For Each x In items
            n += 1
            setID(x, n)
            all.Add(x)
        Next
        Save(all)
        Return items
    End Function

    ''' <summary>Replaces the stored items that have the same key.</summary>
    Sub Replace(Of T)(ByVal items As T(), ByVal key As Func(Of T, String))
        Dim all = Load(Of T)()
        For Each x In items
            Dim i = all.FindIndex(Function(y) key(y) = key(x))
            If i >= 0 Then all(i) = x
        Next
        Save(all)
    End Sub

    Sub Remove(Of T)(ByVal keys As IEnumerable(Of String), ByVal key As Func(Of T, String))
        Dim all = Load(Of T)()
        all.RemoveAll(Function(x) keys.Contains(key(x)))
        Save(all)
    End Sub
End Module

''' <summary>
''' Mono's dispatcher turns every exception into an InternalServiceFault; this passes a
''' FaultException's own code (LoginException) to the client, as WCF on Windows does.
''' </summary>
Public Class FaultCodeBehavior
    Implements IServiceBehavior, IErrorHandler

    Public Sub ApplyDispatchBehavior(d As ServiceDescription, host As ServiceHostBase) Implements IServiceBehavior.ApplyDispatchBehavior
        For Each cd As ChannelDispatcher In host.ChannelDispatchers
            cd.ErrorHandlers.Add(Me)
        Next
    End Sub
    Public Sub AddBindingParameters(d As ServiceDescription, host As ServiceHostBase, e As ObjectModel.Collection(Of ServiceEndpoint), p As BindingParameterCollection) Implements IServiceBehavior.AddBindingParameters
    End Sub
    Public Sub Validate(d As ServiceDescription, host As ServiceHostBase) Implements IServiceBehavior.Validate
    End Sub

    Public Sub ProvideFault(ex As Exception, v As MessageVersion, ByRef fault As Message) Implements IErrorHandler.ProvideFault
        Dim f = TryCast(ex, FaultException)
        If f IsNot Nothing Then fault = Message.CreateMessage(v, f.CreateMessageFault, f.Action)
    End Sub
    Public Function HandleError(ex As Exception) As Boolean Implements IErrorHandler.HandleError
        Return False
    End Function
End Class

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single, IncludeExceptionDetailInFaults:=True)>
Partial Public Class PremiumService
    Implements IServiceCalled

    ''' <summary>The service account ServiceClientRun sends with every call.</summary>
    Const ServiceID As String = "dalrorio", ServicePassword As String = "YOUR_PASSWORD"

    Private Shared Sub Login(ByVal NID As String, ByVal NPWD As String)
        If NID <> ServiceID OrElse NPWD <> ServicePassword Then
            Throw New FaultException("サービスのIDまたはパスワードが違います", New FaultCode("LoginException"))
        End If
    End Sub

#Region "スクール"
    Public Function AddSchool(NID As String, NPWD As String, School As スクール) As スクール Implements IServiceCalled.AddSchool
        Login(NID, NPWD)
        Dim all = Load(Of スクール)()
        all.Add(School)
        Save(all)
        Return School
    End Function

    Public Function GetSchool(NID As String, NPWD As String, SchoolID As String) As スクール Implements IServiceCalled.GetSchool
        Login(NID, NPWD)
        Return Load(Of スクール)().FirstOrDefault(Function(x) x.スクールID = SchoolID)
    End Function

    Public Function GetSchools(NID As String, NPWD As String) As スクール() Implements IServiceCalled.GetSchools
        Login(NID, NPWD)
        Return Load(Of スクール)().ToArray
    End Function

    Public Sub UpdateSchool(NID As String, NPWD As String, School As スクール) Implements IServiceCalled.UpdateSchool
        Login(NID, NPWD)
        Replace({School}, Function(x) x.スクールID)
    End Sub

    ''' <summary>School IDs are "11" + a three-digit serial + three random digits; this is the highest serial.</summary>
    Public Function GetMaxSchoolID(NID As String, NPWD As String) As Integer Implements IServiceCalled.GetMaxSchoolID
        Login(NID, NPWD)
        Return Load(Of スクール)().Where(Function(x) x.スクールID Like "11######").Select(Function(x) CInt(x.スクールID.Substring(2, 3))).DefaultIfEmpty(0).Max
    End Function
#End Region

#Region "コース・管理者"
    Public Function AddCourseReturn(NID As String, NPWD As String, Course As コース) As コース Implements IServiceCalled.AddCourseReturn
        Login(NID, NPWD)
        Return Add({Course}, Function(x) x.コースID, Sub(x, n) x.コースID = n)(0)
    End Function

    Public Function GetCoursesBySchoolID(NID As String, NPWD As String, SchoolID As String) As コース() Implements IServiceCalled.GetCoursesBySchoolID
        Login(NID, NPWD)
        Return Load(Of コース)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    Public Function AddAdministratorReturn(NID As String, NPWD As String, Administrator As 管理者) As 管理者 Implements IServiceCalled.AddAdministratorReturn
        Return AddAdministratorsReturn(NID, NPWD, {Administrator})(0)
    End Function

    Public Function AddAdministratorsReturn(NID As String, NPWD As String, Administrators() As 管理者) As 管理者() Implements IServiceCalled.AddAdministratorsReturn
        Login(NID, NPWD)
        Return Add(Administrators, Function(x) x.管理者ID, Sub(x, n) x.管理者ID = n)
    End Function

    Public Function GetAdministratorByAdminID(NID As String, NPWD As String, AdministratorID As Integer) As 管理者 Implements IServiceCalled.GetAdministratorByAdminID
        Login(NID, NPWD)
        Return Load(Of 管理者)().FirstOrDefault(Function(x) x.管理者ID = AdministratorID)
    End Function

    Public Function GetAdminIDByLoginID(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Integer? Implements IServiceCalled.GetAdminIDByLoginID
        Login(NID, NPWD)
        Return Load(Of 管理者)().Where(Function(x) x.スクールID = SchoolID AndAlso x.管理者ログインID = LoginID).Select(Function(x) CType(x.管理者ID, Integer?)).FirstOrDefault
    End Function

    Public Sub UpdateAdministrator(NID As String, NPWD As String, Administrator As 管理者) Implements IServiceCalled.UpdateAdministrator
        UpdateAdministrators(NID, NPWD, {Administrator})
    End Sub

    Public Sub UpdateAdministrators(NID As String, NPWD As String, Administrators() As 管理者) Implements IServiceCalled.UpdateAdministrators
        Login(NID, NPWD)
        Replace(Administrators, Function(x) CStr(x.管理者ID))
    End Sub

    Public Function AddCourseAdministratorReturn(NID As String, NPWD As String, CourseAdministrator As コース管理者) As コース管理者 Implements IServiceCalled.AddCourseAdministratorReturn
        Return AddCourseAdministratorsReturn(NID, NPWD, {CourseAdministrator})(0)
    End Function

    Public Sub AddCourseAdministrators(NID As String, NPWD As String, CourseAdministrators() As コース管理者) Implements IServiceCalled.AddCourseAdministrators
        AddCourseAdministratorsReturn(NID, NPWD, CourseAdministrators)
    End Sub

    Public Function AddCourseAdministratorsReturn(NID As String, NPWD As String, CourseAdministrators() As コース管理者) As コース管理者() Implements IServiceCalled.AddCourseAdministratorsReturn
        Login(NID, NPWD)
        Return Add(CourseAdministrators, Function(x) x.コース管理者ID, Sub(x, n) x.コース管理者ID = n)
    End Function

    Public Sub DeleteCourseAdministrators(NID As String, NPWD As String, CourseAdministratorID() As Integer) Implements IServiceCalled.DeleteCourseAdministrators
        Login(NID, NPWD)
        Remove(Of コース管理者)(CourseAdministratorID.Select(Function(x) CStr(x)), Function(x) CStr(x.コース管理者ID))
    End Sub

    ''' <summary>Links whose course belongs to the school.</summary>
    Public Function GetCourseAdministratorsBySchoolID(NID As String, NPWD As String, SchoolID As String) As コース管理者() Implements IServiceCalled.GetCourseAdministratorsBySchoolID
        Login(NID, NPWD)
        Dim courses = Load(Of コース)().Where(Function(x) x.スクールID = SchoolID).Select(Function(x) x.コースID).ToList
        Return Load(Of コース管理者)().Where(Function(x) courses.Contains(x.コースID)).ToArray
    End Function
#End Region

#Region "利用者"
    Public Function AddUsersReturn(NID As String, NPWD As String, Users() As 利用者) As 利用者() Implements IServiceCalled.AddUsersReturn
        Login(NID, NPWD)
        Return Add(Users, Function(x) x.利用者ID, Sub(x, n) x.利用者ID = n)
    End Function

    Public Sub UpdateUsers(NID As String, NPWD As String, Users() As 利用者) Implements IServiceCalled.UpdateUsers
        Login(NID, NPWD)
        Replace(Users, Function(x) CStr(x.利用者ID))
    End Sub

    Public Function GetUserByUserID(NID As String, NPWD As String, UserID As Integer) As 利用者 Implements IServiceCalled.GetUserByUserID
        Login(NID, NPWD)
        Return Load(Of 利用者)().FirstOrDefault(Function(x) x.利用者ID = UserID)
    End Function

    Public Function GetUserIDByLoginID(NID As String, NPWD As String, SchoolID As String, UserLoginID As String) As Integer? Implements IServiceCalled.GetUserIDByLoginID
        Return GetUsersByLoginID(NID, NPWD, SchoolID, {UserLoginID}).Select(Function(x) CType(x.利用者ID, Integer?)).FirstOrDefault
    End Function

    Public Function GetUsersByLoginID(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As 利用者() Implements IServiceCalled.GetUsersByLoginID
        Return GetUsersBySchoolID(NID, NPWD, SchoolID).Where(Function(x) UserLoginID.Contains(x.利用者ログインID)).ToArray
    End Function

    Public Function GetUserLoginIDBySchoolID(NID As String, NPWD As String, SchoolID As String) As String() Implements IServiceCalled.GetUserLoginIDBySchoolID
        Return GetUsersBySchoolID(NID, NPWD, SchoolID).Select(Function(x) x.利用者ログインID).ToArray
    End Function

    Public Function GetUsersBySchoolID(NID As String, NPWD As String, SchoolID As String) As 利用者() Implements IServiceCalled.GetUsersBySchoolID
        Login(NID, NPWD)
        Return Load(Of 利用者)().Where(Function(x) x.スクールID = SchoolID).ToArray
    End Function

    Public Function GetUsersByCourseID(NID As String, NPWD As String, CourseID As Integer) As 利用者() Implements IServiceCalled.GetUsersByCourseID
        Login(NID, NPWD)
        Return Load(Of 利用者)().Where(Function(x) x.コースID.Equals(CourseID)).ToArray
    End Function

    ''' <summary>Stores the user's points for the subject and returns the course's points for it.</summary>
    Public Function Setポイントサマリー2(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String, 習熟度A As Integer, 習熟度B As Integer, クリア As Integer) As ポイントサマリー() Implements IServiceCalled.Setポイントサマリー2
        Login(NID, NPWD)
        Dim all = Load(Of ポイントサマリー)()
        Dim p = all.FirstOrDefault(Function(x) x.利用者ID = 利用者.利用者ID AndAlso x.科目ID = 科目ID)
        If p Is Nothing Then
            p = New ポイントサマリー With {.利用者ID = 利用者.利用者ID, .科目ID = 科目ID}
            all.Add(p)
        End If
        p.A = 習熟度A
        p.B = 習熟度B
        p.クリア = クリア
        p.ボーナスポイント = Load(Of ボーナス)().Where(Function(x) x.利用者ID.Equals(利用者.利用者ID) AndAlso x.科目ID = 科目ID).Sum(Function(x) x.ボーナスポイント.GetValueOrDefault)
        Save(all)
        Dim course = Load(Of 利用者)().Where(Function(x) x.コースID.HasValue AndAlso x.コースID.Equals(利用者.コースID)).Select(Function(x) x.利用者ID).ToList
        Return all.Where(Function(x) x.科目ID = 科目ID AndAlso (x.利用者ID = 利用者.利用者ID OrElse course.Contains(x.利用者ID))).ToArray
    End Function

    ''' <summary>Closes an access session; Nothing when there is none with the ID.</summary>
    Public Function アクセスログアウト(NID As String, NPWD As String, AccessID As Integer) As アクセス Implements IServiceCalled.アクセスログアウト
        Login(NID, NPWD)
        Dim all = Load(Of アクセス)()
        Dim a = all.FirstOrDefault(Function(x) x.AccessID = AccessID)
        If a IsNot Nothing Then
            a.Status = "Logout"
            a.ログアウト時刻 = Date.UtcNow
            Save(all)
        End If
        Return a
    End Function
#End Region

#Region "科目・学習計画"
    Public Function AddRangeSubject(NID As String, NPWD As String, Subjects() As 科目) As 科目() Implements IServiceCalled.AddRangeSubject
        Login(NID, NPWD)
        Dim all = Load(Of 科目)()
        all.AddRange(Subjects)
        Save(all)
        Return Subjects
    End Function

    Public Function GetSubjects(NID As String, NPWD As String) As 科目() Implements IServiceCalled.GetSubjects
        Login(NID, NPWD)
        Return Load(Of 科目)().ToArray
    End Function

    Public Sub DeleteSubjects(NID As String, NPWD As String, SubjectID() As String) Implements IServiceCalled.DeleteSubjects
        Login(NID, NPWD)
        Remove(Of 科目)(SubjectID, Function(x) x.科目ID)
    End Sub

    Public Sub AddSubjectTemplate(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート) Implements IServiceCalled.AddSubjectTemplate
        Login(NID, NPWD)
        Add({SubjectTemplate}, Function(x) x.科目テンプレートID, Sub(x, n) x.科目テンプレートID = n)
    End Sub

    Public Function GetSubjectTemplates(NID As String, NPWD As String) As 科目テンプレート() Implements IServiceCalled.GetSubjectTemplates
        Login(NID, NPWD)
        Return Load(Of 科目テンプレート)().ToArray
    End Function

    Public Sub UpdateSubjectTemplate(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート) Implements IServiceCalled.UpdateSubjectTemplate
        Login(NID, NPWD)
        Replace({SubjectTemplate}, Function(x) CStr(x.科目テンプレートID))
    End Sub

    Public Sub DeleteSubjectTemplates(NID As String, NPWD As String, SubjectTemplateID() As String) Implements IServiceCalled.DeleteSubjectTemplates
        Login(NID, NPWD)
        Remove(Of 科目テンプレート)(SubjectTemplateID, Function(x) CStr(x.科目テンプレートID))
    End Sub

    Public Function Add学習計画(NID As String, NPWD As String, 学習計画 As 学習計画) As 学習計画 Implements IServiceCalled.Add学習計画
        Login(NID, NPWD)
        Return Add({学習計画}, Function(x) x.学習計画ID, Sub(x, n) x.学習計画ID = n)(0)
    End Function

    Public Function AddRange学習計画タスク(NID As String, NPWD As String, 学習計画タスクc() As 学習計画タスク) As 学習計画タスク() Implements IServiceCalled.AddRange学習計画タスク
        Login(NID, NPWD)
        Return Add(学習計画タスクc, Function(x) x.学習計画タスクID, Sub(x, n) x.学習計画タスクID = n)
    End Function
#End Region

#Region "CAT"
    Private Shared Function CATログ期間(科目ID As String, 開始日 As Date, 終了日 As Date, 対象 As Func(Of CATログ, Boolean), Skip As Integer, Take As Integer) As CATログ()
        Return Load(Of CATログ)().Where(Function(x) x.科目ID = 科目ID AndAlso x.試験開始時間.HasValue AndAlso x.試験開始時間.Value >= 開始日 AndAlso x.試験開始時間.Value <= 終了日 AndAlso 対象(x)).
            OrderBy(Function(x) x.CATログID).Skip(Skip).Take(Take).ToArray
    End Function

    ''' <summary>Logs of the courses' users; all logs of the subject when コースID is Nothing.</summary>
    Public Function GetCATログForCATログ分析_期間指定(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForCATログ分析_期間指定
        Login(NID, NPWD)
        Dim users = Load(Of 利用者)().Where(Function(x) コースID IsNot Nothing AndAlso x.コースID.HasValue AndAlso コースID.Contains(x.コースID.Value)).Select(Function(x) x.利用者ID).ToList
        Return CATログ期間(科目ID, 開始日, 終了日, Function(x) コースID Is Nothing OrElse (x.利用者ID.HasValue AndAlso users.Contains(x.利用者ID.Value)), Skip, Take)
    End Function

    Public Function GetCATログForCATログ分析ByスクールID_期間指定(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForCATログ分析ByスクールID_期間指定
        Login(NID, NPWD)
        Return CATログ期間(科目ID, 開始日, 終了日, Function(x) x.スクールID = スクールID, Skip, Take)
    End Function

    ''' <summary>An empty 集計単位 matches every value.</summary>
    Public Function GetCATログForCATログ分析By集計単位_期間指定(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ() Implements IServiceCalled.GetCATログForCATログ分析By集計単位_期間指定
        Login(NID, NPWD)
        Return CATログ期間(科目ID, 開始日, 終了日, Function(x) x.スクールID = スクールID AndAlso (集計単位1 = "" OrElse x.集計単位1 = 集計単位1) AndAlso (集計単位2 = "" OrElse x.集計単位2 = 集計単位2), Skip, Take)
    End Function

    Public Function GetRangeアンケートForCATログ分析2(NID As String, NPWD As String, 利用者識別子() As 利用者識別子) As アンケート() Implements IServiceCalled.GetRangeアンケートForCATログ分析2
        Login(NID, NPWD)
        Return Load(Of アンケート)().Where(Function(x) 利用者識別子.Contains(psService.利用者識別子.Get利用者識別子Fromアンケート(x))).ToArray
    End Function
#End Region

#Region "ログ・レジストリ・クーポン・メール"
    Public Function Addダイレクトリンクログ(NID As String, NPWD As String, ダイレクトリンクログ As ダイレクトリンクログ) As ダイレクトリンクログ Implements IServiceCalled.Addダイレクトリンクログ
        Login(NID, NPWD)
        Return Add({ダイレクトリンクログ}, Function(x) x.ダイレクトリンクログID, Sub(x, n) x.ダイレクトリンクログID = n)(0)
    End Function

    Public Function Addスキルチェックアンケート(NID As String, NPWD As String, スキルチェックアンケート As スキルチェックアンケート) As スキルチェックアンケート Implements IServiceCalled.Addスキルチェックアンケート
        Login(NID, NPWD)
        Return Add({スキルチェックアンケート}, Function(x) x.スキルチェックアンケートID, Sub(x, n) x.スキルチェックアンケートID = n)(0)
    End Function

    Public Function Getスキルチェックアンケート(NID As String, NPWD As String) As スキルチェックアンケート() Implements IServiceCalled.Getスキルチェックアンケート
        Login(NID, NPWD)
        Return Load(Of スキルチェックアンケート)().ToArray
    End Function

    ''' <summary>Nothing when the value is not stored.</summary>
    Public Function Getレジストリ(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As レジストリ Implements IServiceCalled.Getレジストリ
        Login(NID, NPWD)
        Return Load(Of レジストリ)().FirstOrDefault(Function(x) x.サブキー区分 = サブキー区分 AndAlso x.レジストリ名 = レジストリ名)
    End Function

    Public Function Addレジストリ(NID As String, NPWD As String, レジストリ As レジストリ) As レジストリ Implements IServiceCalled.Addレジストリ
        Login(NID, NPWD)
        Dim all = Load(Of レジストリ)()
        all.Add(レジストリ)
        Save(all)
        Return レジストリ
    End Function

    Public Sub Updateレジストリ(NID As String, NPWD As String, レジストリ As レジストリ) Implements IServiceCalled.Updateレジストリ
        Login(NID, NPWD)
        Replace({レジストリ}, Function(x) x.サブキー区分 & vbTab & x.レジストリ名)
    End Sub

    ''' <summary>Returns the removed value (Nothing when it was not stored).</summary>
    Public Function Deleteレジストリ(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As レジストリ Implements IServiceCalled.Deleteレジストリ
        Dim r = Getレジストリ(NID, NPWD, サブキー区分, レジストリ名)
        Remove(Of レジストリ)({サブキー区分 & vbTab & レジストリ名}, Function(x) x.サブキー区分 & vbTab & x.レジストリ名)
        Return r
    End Function

    Public Function GetErrorLogs(NID As String, NPWD As String) As ErrorLogData() Implements IServiceCalled.GetErrorLogs
        Login(NID, NPWD)
        Return Load(Of ErrorLogData)().ToArray
    End Function

    ''' <summary>Keys as Azure table storage gives them: the UTC day and a unique row key.</summary>
    Public Sub AddErrorLog(NID As String, NPWD As String, ErrorLogData As ErrorLogData) Implements IServiceCalled.AddErrorLog
        Login(NID, NPWD)
        ErrorLogData.PartitionKey = ErrorLogData.ErrorTime.ToString("yyyyMMdd")
        ErrorLogData.RowKey = Guid.NewGuid.ToString("N")
        Dim all = Load(Of ErrorLogData)()
        all.Add(ErrorLogData)
        Save(all)
    End Sub

    Public Sub DeleteErrorLogs(NID As String, NPWD As String, RowKeys() As String) Implements IServiceCalled.DeleteErrorLogs
        Login(NID, NPWD)
        Remove(Of ErrorLogData)(RowKeys, Function(x) x.RowKey)
    End Sub

    ''' <summary>The 100 newest logins.</summary>
    Public Function GetLatestLoginLogs(NID As String, NPWD As String) As LoginLogData() Implements IServiceCalled.GetLatestLoginLogs
        Login(NID, NPWD)
        Return Load(Of LoginLogData)().OrderByDescending(Function(x) x.LoginTime).Take(100).ToArray
    End Function

    Public Function GetLoginLogsBySchoolID(NID As String, NPWD As String, SchoolID As String) As LoginLogData() Implements IServiceCalled.GetLoginLogsBySchoolID
        Login(NID, NPWD)
        Return Load(Of LoginLogData)().Where(Function(x) x.SchoolID = SchoolID).ToArray
    End Function

    Public Function GetCouponsByID(NID As String, NPWD As String, クーポンID() As String) As CouponData() Implements IServiceCalled.GetCouponsByID
        Login(NID, NPWD)
        Return Load(Of CouponData)().Where(Function(x) クーポンID.Contains(x.クーポンID)).ToArray
    End Function

    Public Sub UpdateCoupon(NID As String, NPWD As String, Coupons() As CouponData) Implements IServiceCalled.UpdateCoupon
        Login(NID, NPWD)
        Replace(Coupons, Function(x) x.クーポンID)
    End Sub

    ''' <summary>No mail server here: the mail is kept, with its send time and options, in InfomationOfMail.xml.</summary>
    Public Sub SendMailWithDotNet(NID As String, NPWD As String, Mail As InfomationOfMail, Option1 As Boolean, Option2 As Boolean, Option3 As String) Implements IServiceCalled.SendMailWithDotNet
        Login(NID, NPWD)
        Mail.SendTime = Date.UtcNow
        Mail.Memo &= vbCrLf & String.Join(",", Option1, Option2, Option3)
        Dim all = Load(Of InfomationOfMail)()
        all.Add(Mail)
        Save(all)
    End Sub

    ''' <summary>The password for encrypted personal data, made on first request and kept as レジストリ "NPWDForEnc".</summary>
    Public Function GetNPWDForEnc(NID As String, NPWD As String) As String Implements IServiceCalled.GetNPWDForEnc
        Login(NID, NPWD)
        Dim r = Load(Of レジストリ)().FirstOrDefault(Function(x) x.サブキー区分 = "Server" AndAlso x.レジストリ名 = "NPWDForEnc")
        If r Is Nothing Then
            Dim b(11) As Byte
            System.Security.Cryptography.RandomNumberGenerator.Create.GetBytes(b)
            r = New レジストリ With {.サブキー区分 = "Server", .レジストリ名 = "NPWDForEnc", .値 = Convert.ToBase64String(b)}
            Dim all = Load(Of レジストリ)()
            all.Add(r)
            Save(all)
        End If
        Return r.値
    End Function

    ''' <summary>The password has one version, so its ID is 1.</summary>
    Public Function GetNPWDForEncID(NID As String, NPWD As String) As Integer Implements IServiceCalled.GetNPWDForEncID
        GetNPWDForEnc(NID, NPWD)
        Return 1
    End Function
#End Region

#Region "習熟度・クリア・ボーナス"
    Public Sub Set習熟度(NID As String, NPWD As String, 習熟度 As 習熟度) Implements IServiceCalled.Set習熟度
        SetRange習熟度(NID, NPWD, {習熟度})
    End Sub

    ''' <summary>One level per user, subject and question; a new level replaces the stored one.</summary>
    Public Sub SetRange習熟度(NID As String, NPWD As String, 習熟度c() As 習熟度) Implements IServiceCalled.SetRange習熟度
        Login(NID, NPWD)
        Dim all = Load(Of 習熟度)()
        all.RemoveAll(Function(x) 習熟度c.Any(Function(y) y.利用者ID = x.利用者ID AndAlso y.科目ID = x.科目ID AndAlso y.問題ID = x.問題ID))
        all.AddRange(習熟度c)
        Save(all)
    End Sub

    Public Sub Delete習熟度(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) Implements IServiceCalled.Delete習熟度
        Login(NID, NPWD)
        Dim all = Load(Of 習熟度)()
        all.RemoveAll(Function(x) x.利用者ID = 利用者ID AndAlso x.科目ID = 科目ID)
        Save(all)
    End Sub

    Public Function Addクリア(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As クリア Implements IServiceCalled.Addクリア
        Login(NID, NPWD)
        Dim c As New クリア With {.利用者ID = 利用者ID, .科目ID = 科目ID, .クリア日 = Date.UtcNow}
        Add({c}, Function(x) x.クリアID, Sub(x, n) x.クリアID = n)
        ' The user's points count the new clear (as Deleteクリア takes the removed ones out).
        ポイントサマリー修正(NID, NPWD, 利用者ID, 科目ID)
        Return c
    End Function

    Public Function Addボーナス(NID As String, NPWD As String, ボーナス As ボーナス) As ボーナス Implements IServiceCalled.Addボーナス
        Login(NID, NPWD)
        Return Add({ボーナス}, Function(x) x.ボーナスID, Sub(x, n) x.ボーナスID = n)(0)
    End Function
#End Region

End Class
