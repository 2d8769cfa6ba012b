Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The premium service operations that the program calls (stubs/PremiumServer hosts this part).
    ''' As in ServiceClient, every operation takes the service account NID and NPWD first and has a
    ''' synchronous and a Task form.
    ''' </summary>
    <ServiceContract(Name:="IService")>
    Public Interface IServiceCalled
        ''' <summary>
        ''' The ServiceContract name "IService" is the name this contract goes by on the wire. The
        ''' actions of every operation, including those in the other partial files, are formed from
        ''' it and the method name, so the host must use the same name or calls fail to dispatch.
        ''' WCF rejects two methods with the same name in one contract, so a new operation needs a
        ''' name no partial file already uses.
        ''' </summary>
        <OperationContract> Function AddAdministratorReturn(NID As String, NPWD As String, Administrator As 管理者) As 管理者
        ''' <summary>
        ''' WCF binds each Task form to its synchronous twin by dropping the Async suffix. Both must
        ''' keep the same number and types of parameters, or loading the contract throws.
        ''' </summary>
        <OperationContract> Function AddAdministratorReturnAsync(NID As String, NPWD As String, Administrator As 管理者) As Task(Of 管理者)
        ''' <summary>
        ''' AddAdministratorsReturn is the batch form of AddAdministratorReturn: one array in and
        ''' one array out, so a single round trip carries every record.
        ''' </summary>
        <OperationContract> Function AddAdministratorsReturn(NID As String, NPWD As String, Administrators() As 管理者) As 管理者()
        <OperationContract> Function AddAdministratorsReturnAsync(NID As String, NPWD As String, Administrators() As 管理者) As Task(Of 管理者())
        ''' <summary>
        ''' Course administrators come in three shapes. AddCourseAdministratorReturn takes one
        ''' record and replies with it. AddCourseAdministrators takes an array with no reply value,
        ''' and AddCourseAdministratorsReturn takes an array and replies with one. All three are
        ''' distinct operations.
        ''' </summary>
        <OperationContract> Function AddCourseAdministratorReturn(NID As String, NPWD As String, CourseAdministrator As コース管理者) As コース管理者
        <OperationContract> Function AddCourseAdministratorReturnAsync(NID As String, NPWD As String, CourseAdministrator As コース管理者) As Task(Of コース管理者)
        <OperationContract> Sub AddCourseAdministrators(NID As String, NPWD As String, CourseAdministrators() As コース管理者)
        <OperationContract> Function AddCourseAdministratorsAsync(NID As String, NPWD As String, CourseAdministrators() As コース管理者) As Task
        <OperationContract> Function AddCourseAdministratorsReturn(NID As String, NPWD As String, CourseAdministrators() As コース管理者) As コース管理者()
        <OperationContract> Function AddCourseAdministratorsReturnAsync(NID As String, NPWD As String, CourseAdministrators() As コース管理者) As Task(Of コース管理者())
        ''' <summary>
        ''' AddCourseReturn returns one コース. Courses are read back by GetCoursesBySchoolID and their
        ''' users by GetUsersByCourseID, both below.
        ''' </summary>
        <OperationContract> Function AddCourseReturn(NID As String, NPWD As String, Course As コース) As コース
        <OperationContract> Function AddCourseReturnAsync(NID As String, NPWD As String, Course As コース) As Task(Of コース)
        ''' <summary>
        ''' AddRangeSubject sends 科目 records and returns an array. DeleteSubjects takes String
        ''' SubjectIDs, matching the String 科目ID used elsewhere.
        ''' </summary>
        <OperationContract> Function AddRangeSubject(NID As String, NPWD As String, Subjects() As 科目) As 科目()
        <OperationContract> Function AddRangeSubjectAsync(NID As String, NPWD As String, Subjects() As 科目) As Task(Of 科目())
        ''' <summary>
        ''' AddRange学習計画タスク returns the tasks the host replies with. The study-plan declaration has
        ''' UpdateRange and DeleteRange for the same type, and the delete takes Integer IDs.
        ''' </summary>
        <OperationContract> Function AddRange学習計画タスク(NID As String, NPWD As String, 学習計画タスクc() As 学習計画タスク) As 学習計画タスク()
        <OperationContract> Function AddRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスクc() As 学習計画タスク) As Task(Of 学習計画タスク())
        ''' <summary>
        ''' AddSchool returns the スクール. GetMaxSchoolID below returns an Integer, while school IDs
        ''' are passed as Strings everywhere in this contract, so a value built from it must be
        ''' converted.
        ''' </summary>
        <OperationContract> Function AddSchool(NID As String, NPWD As String, School As スクール) As スクール
        <OperationContract> Function AddSchoolAsync(NID As String, NPWD As String, School As スクール) As Task(Of スクール)
        ''' <summary>
        ''' Subject templates are added and updated by Subs that return nothing. GetSubjectTemplates
        ''' reads them all, and DeleteSubjectTemplates removes them by String ID.
        ''' </summary>
        <OperationContract> Sub AddSubjectTemplate(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート)
        <OperationContract> Function AddSubjectTemplateAsync(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート) As Task
        ''' <summary>
        ''' AddUsersReturn adds 利用者 records in one call and returns the host's copies. UpdateUsers
        ''' further down sends the same array type and returns nothing.
        ''' </summary>
        <OperationContract> Function AddUsersReturn(NID As String, NPWD As String, Users() As 利用者) As 利用者()
        <OperationContract> Function AddUsersReturnAsync(NID As String, NPWD As String, Users() As 利用者) As Task(Of 利用者())
        ''' <summary>
        ''' Add学習計画 returns one 学習計画. Get学習計画 in the study-plan declaration reads them by Integer
        ''' 利用者ID.
        ''' </summary>
        <OperationContract> Function Add学習計画(NID As String, NPWD As String, 学習計画 As 学習計画) As 学習計画
        <OperationContract> Function Add学習計画Async(NID As String, NPWD As String, 学習計画 As 学習計画) As Task(Of 学習計画)
        ''' <summary>
        ''' The Delete Subs here are not one-way. The caller blocks until the host replies, and a
        ''' fault reaches it as an exception.
        ''' </summary>
        <OperationContract> Sub DeleteCourseAdministrators(NID As String, NPWD As String, CourseAdministratorID() As Integer)
        <OperationContract> Function DeleteCourseAdministratorsAsync(NID As String, NPWD As String, CourseAdministratorID() As Integer) As Task
        <OperationContract> Sub DeleteSubjectTemplates(NID As String, NPWD As String, SubjectTemplateID() As String)
        <OperationContract> Function DeleteSubjectTemplatesAsync(NID As String, NPWD As String, SubjectTemplateID() As String) As Task
        <OperationContract> Sub DeleteSubjects(NID As String, NPWD As String, SubjectID() As String)
        <OperationContract> Function DeleteSubjectsAsync(NID As String, NPWD As String, SubjectID() As String) As Task
        ''' <summary>
        ''' GetAdminIDByLoginID returns Integer?, so the reply can carry no value. The login ID is
        ''' looked up within one SchoolID, so the same login ID under another school is a separate
        ''' lookup.
        ''' </summary>
        <OperationContract> Function GetAdminIDByLoginID(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Integer?
        <OperationContract> Function GetAdminIDByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of Integer?)
        ''' <summary>
        ''' GetAdministratorByAdminID takes the Integer that GetAdminIDByLoginID returns once that
        ''' call has a value.
        ''' </summary>
        <OperationContract> Function GetAdministratorByAdminID(NID As String, NPWD As String, AdministratorID As Integer) As 管理者
        <OperationContract> Function GetAdministratorByAdminIDAsync(NID As String, NPWD As String, AdministratorID As Integer) As Task(Of 管理者)
        ''' <summary>
        ''' The three GetCATログForCATログ分析 operations share 科目ID, a 開始日 and 終了日 pair, and Skip and
        ''' Take Integers. They differ in scope: one school, one school with 集計単位1 and 集計単位2, or a
        ''' list of Integer コースID.
        ''' </summary>
        <OperationContract> Function GetCATログForCATログ分析ByスクールID_期間指定(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析ByスクールID_期間指定Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析By集計単位_期間指定(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析By集計単位_期間指定Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析_期間指定(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析_期間指定Async(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' GetCourseAdministratorsBySchoolID and GetCoursesBySchoolID both narrow by one String
        ''' SchoolID.
        ''' </summary>
        <OperationContract> Function GetCourseAdministratorsBySchoolID(NID As String, NPWD As String, SchoolID As String) As コース管理者()
        <OperationContract> Function GetCourseAdministratorsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of コース管理者())
        <OperationContract> Function GetCoursesBySchoolID(NID As String, NPWD As String, SchoolID As String) As コース()
        <OperationContract> Function GetCoursesBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of コース())
        ''' <summary>
        ''' GetMaxSchoolID takes no argument beyond the account pair.
        ''' </summary>
        <OperationContract> Function GetMaxSchoolID(NID As String, NPWD As String) As Integer
        <OperationContract> Function GetMaxSchoolIDAsync(NID As String, NPWD As String) As Task(Of Integer)
        ''' <summary>
        ''' GetRangeアンケートForCATログ分析2 takes an array of 利用者識別子 and returns アンケート records. It is the
        ''' batch counterpart of Getアンケート in the staff declaration.
        ''' </summary>
        <OperationContract> Function GetRangeアンケートForCATログ分析2(NID As String, NPWD As String, 利用者識別子() As 利用者識別子) As アンケート()
        <OperationContract> Function GetRangeアンケートForCATログ分析2Async(NID As String, NPWD As String, 利用者識別子() As 利用者識別子) As Task(Of アンケート())
        ''' <summary>
        ''' GetSchool returns one スクール for one String ID. GetSchools returns them all, with no
        ''' filter.
        ''' </summary>
        <OperationContract> Function GetSchool(NID As String, NPWD As String, SchoolID As String) As スクール
        <OperationContract> Function GetSchoolAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of スクール)
        <OperationContract> Function GetSchools(NID As String, NPWD As String) As スクール()
        <OperationContract> Function GetSchoolsAsync(NID As String, NPWD As String) As Task(Of スクール())
        <OperationContract> Function GetSubjectTemplates(NID As String, NPWD As String) As 科目テンプレート()
        <OperationContract> Function GetSubjectTemplatesAsync(NID As String, NPWD As String) As Task(Of 科目テンプレート())
        <OperationContract> Function GetSubjects(NID As String, NPWD As String) As 科目()
        <OperationContract> Function GetSubjectsAsync(NID As String, NPWD As String) As Task(Of 科目())
        ''' <summary>
        ''' GetUserByUserID takes the Integer that GetUserIDByLoginID returns when that call has a
        ''' value.
        ''' </summary>
        <OperationContract> Function GetUserByUserID(NID As String, NPWD As String, UserID As Integer) As 利用者
        <OperationContract> Function GetUserByUserIDAsync(NID As String, NPWD As String, UserID As Integer) As Task(Of 利用者)
        ''' <summary>
        ''' GetUserIDByLoginID mirrors GetAdminIDByLoginID for users: a school and a login ID go in,
        ''' and a nullable Integer comes out.
        ''' </summary>
        <OperationContract> Function GetUserIDByLoginID(NID As String, NPWD As String, SchoolID As String, UserLoginID As String) As Integer?
        <OperationContract> Function GetUserIDByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, UserLoginID As String) As Task(Of Integer?)
        ''' <summary>
        ''' GetUserLoginIDBySchoolID returns only login ID Strings. GetUsersByLoginID can take those
        ''' back as its UserLoginID array, with the same SchoolID, to fetch the full records.
        ''' </summary>
        <OperationContract> Function GetUserLoginIDBySchoolID(NID As String, NPWD As String, SchoolID As String) As String()
        <OperationContract> Function GetUserLoginIDBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of String())
        ''' <summary>
        ''' GetUsersByCourseID narrows by an Integer CourseID, and GetUsersBySchoolID by one String
        ''' SchoolID.
        ''' </summary>
        <OperationContract> Function GetUsersByCourseID(NID As String, NPWD As String, CourseID As Integer) As 利用者()
        <OperationContract> Function GetUsersByCourseIDAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of 利用者())
        <OperationContract> Function GetUsersByLoginID(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As 利用者()
        <OperationContract> Function GetUsersByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As Task(Of 利用者())
        <OperationContract> Function GetUsersBySchoolID(NID As String, NPWD As String, SchoolID As String) As 利用者()
        <OperationContract> Function GetUsersBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 利用者())
        ''' <summary>
        ''' Setポイントサマリー2 takes a whole 利用者 rather than an ID. It also takes a 科目ID and three
        ''' Integers, 習熟度A, 習熟度B and クリア, and returns an array of ポイントサマリー.
        ''' </summary>
        <OperationContract> Function Setポイントサマリー2(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String, 習熟度A As Integer, 習熟度B As Integer, クリア As Integer) As ポイントサマリー()
        <OperationContract> Function Setポイントサマリー2Async(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String, 習熟度A As Integer, 習熟度B As Integer, クリア As Integer) As Task(Of ポイントサマリー())
        ''' <summary>
        ''' UpdateAdministrator and UpdateAdministrators send whole 管理者 records and return nothing.
        ''' </summary>
        <OperationContract> Sub UpdateAdministrator(NID As String, NPWD As String, Administrator As 管理者)
        <OperationContract> Function UpdateAdministratorAsync(NID As String, NPWD As String, Administrator As 管理者) As Task
        <OperationContract> Sub UpdateAdministrators(NID As String, NPWD As String, Administrators() As 管理者)
        <OperationContract> Function UpdateAdministratorsAsync(NID As String, NPWD As String, Administrators() As 管理者) As Task
        ''' <summary>
        ''' UpdateSchool and UpdateSubjectTemplate likewise send whole records and get no value
        ''' back.
        ''' </summary>
        <OperationContract> Sub UpdateSchool(NID As String, NPWD As String, School As スクール)
        <OperationContract> Function UpdateSchoolAsync(NID As String, NPWD As String, School As スクール) As Task
        <OperationContract> Sub UpdateSubjectTemplate(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート)
        <OperationContract> Function UpdateSubjectTemplateAsync(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート) As Task
        <OperationContract> Sub UpdateUsers(NID As String, NPWD As String, Users() As 利用者)
        <OperationContract> Function UpdateUsersAsync(NID As String, NPWD As String, Users() As 利用者) As Task
        ''' <summary>
        ''' アクセスログアウト takes one Integer AccessID and returns the アクセス. It is the counterpart of
        ''' アクセスログイン in the staff declaration, which takes a whole アクセス.
        ''' </summary>
        <OperationContract> Function アクセスログアウト(NID As String, NPWD As String, AccessID As Integer) As アクセス
        <OperationContract> Function アクセスログアウトAsync(NID As String, NPWD As String, AccessID As Integer) As Task(Of アクセス)
        ''' <summary>
        ''' Addダイレクトリンクログ returns the log record the host sends back.
        ''' </summary>
        <OperationContract> Function Addダイレクトリンクログ(NID As String, NPWD As String, ダイレクトリンクログ As ダイレクトリンクログ) As ダイレクトリンクログ
        <OperationContract> Function AddダイレクトリンクログAsync(NID As String, NPWD As String, ダイレクトリンクログ As ダイレクトリンクログ) As Task(Of ダイレクトリンクログ)
        ''' <summary>
        ''' Get and Delete address a レジストリ entry by the pair サブキー区分 and レジストリ名. Add and Update send
        ''' the whole レジストリ.
        ''' </summary>
        <OperationContract> Function Getレジストリ(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As レジストリ
        <OperationContract> Function GetレジストリAsync(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As Task(Of レジストリ)
        <OperationContract> Function Addレジストリ(NID As String, NPWD As String, レジストリ As レジストリ) As レジストリ
        <OperationContract> Function AddレジストリAsync(NID As String, NPWD As String, レジストリ As レジストリ) As Task(Of レジストリ)
        <OperationContract> Sub Updateレジストリ(NID As String, NPWD As String, レジストリ As レジストリ)
        <OperationContract> Function UpdateレジストリAsync(NID As String, NPWD As String, レジストリ As レジストリ) As Task
        ''' <summary>
        ''' Unlike every other Delete operation in this contract, Deleteレジストリ returns a レジストリ
        ''' instead of nothing.
        ''' </summary>
        <OperationContract> Function Deleteレジストリ(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As レジストリ
        <OperationContract> Function DeleteレジストリAsync(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As Task(Of レジストリ)
        ''' <summary>
        ''' GetErrorLogs reads with no filter, and DeleteErrorLogs removes by String RowKeys.
        ''' AddErrorLog sends one ErrorLogData and gets no value back.
        ''' </summary>
        <OperationContract> Function GetErrorLogs(NID As String, NPWD As String) As ErrorLogData()
        <OperationContract> Function GetErrorLogsAsync(NID As String, NPWD As String) As Task(Of ErrorLogData())
        <OperationContract> Sub DeleteErrorLogs(NID As String, NPWD As String, RowKeys() As String)
        <OperationContract> Function DeleteErrorLogsAsync(NID As String, NPWD As String, RowKeys() As String) As Task
        <OperationContract> Sub AddErrorLog(NID As String, NPWD As String, ErrorLogData As ErrorLogData)
        <OperationContract> Function AddErrorLogAsync(NID As String, NPWD As String, ErrorLogData As ErrorLogData) As Task
        ''' <summary>
        ''' GetCouponsByID takes String クーポンID values. UpdateCoupon, despite its singular name,
        ''' sends an array of CouponData.
        ''' </summary>
        <OperationContract> Function GetCouponsByID(NID As String, NPWD As String, クーポンID() As String) As CouponData()
        <OperationContract> Function GetCouponsByIDAsync(NID As String, NPWD As String, クーポンID() As String) As Task(Of CouponData())
        <OperationContract> Sub UpdateCoupon(NID As String, NPWD As String, Coupons() As CouponData)
        <OperationContract> Function UpdateCouponAsync(NID As String, NPWD As String, Coupons() As CouponData) As Task
        ''' <summary>
        ''' GetLatestLoginLogs has no filter, and GetLoginLogsBySchoolID takes one String SchoolID.
        ''' Both return LoginLogData arrays.
        ''' </summary>
        <OperationContract> Function GetLatestLoginLogs(NID As String, NPWD As String) As LoginLogData()
        <OperationContract> Function GetLatestLoginLogsAsync(NID As String, NPWD As String) As Task(Of LoginLogData())
        <OperationContract> Function GetLoginLogsBySchoolID(NID As String, NPWD As String, SchoolID As String) As LoginLogData()
        <OperationContract> Function GetLoginLogsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of LoginLogData())
        ''' <summary>
        ''' GetNPWDForEncID returns an Integer and GetNPWDForEnc a String, each from the account
        ''' pair alone.
        ''' </summary>
        <OperationContract> Function GetNPWDForEncID(NID As String, NPWD As String) As Integer
        <OperationContract> Function GetNPWDForEncIDAsync(NID As String, NPWD As String) As Task(Of Integer)
        <OperationContract> Function GetNPWDForEnc(NID As String, NPWD As String) As String
        <OperationContract> Function GetNPWDForEncAsync(NID As String, NPWD As String) As Task(Of String)
        ''' <summary>
        ''' SendMailWithDotNet sends one InfomationOfMail with Option1, Option2 and Option3 and
        ''' returns nothing. The caller still waits for the reply.
        ''' </summary>
        <OperationContract> Sub SendMailWithDotNet(NID As String, NPWD As String, Mail As InfomationOfMail, Option1 As Boolean, Option2 As Boolean, Option3 As String)
        <OperationContract> Function SendMailWithDotNetAsync(NID As String, NPWD As String, Mail As InfomationOfMail, Option1 As Boolean, Option2 As Boolean, Option3 As String) As Task
        ''' <summary>
        ''' 試験ログ.スキルチェックアンケートアップロード calls Addスキルチェックアンケート through ServiceClientRun, and it returns
        ''' the stored record. Getスキルチェックアンケート reads them all, with no filter.
        ''' </summary>
        <OperationContract> Function Addスキルチェックアンケート(NID As String, NPWD As String, スキルチェックアンケート As スキルチェックアンケート) As スキルチェックアンケート
        <OperationContract> Function AddスキルチェックアンケートAsync(NID As String, NPWD As String, スキルチェックアンケート As スキルチェックアンケート) As Task(Of スキルチェックアンケート)
        <OperationContract> Function Getスキルチェックアンケート(NID As String, NPWD As String) As スキルチェックアンケート()
        <OperationContract> Function GetスキルチェックアンケートAsync(NID As String, NPWD As String) As Task(Of スキルチェックアンケート())
        ''' <summary>
        ''' Set習熟度 sends one 習熟度 and SetRange習熟度 an array. Delete習熟度 removes by the pair 利用者ID and
        ''' 科目ID, the same pair that Addクリア and ポイントサマリー修正 take.
        ''' </summary>
        <OperationContract> Sub Set習熟度(NID As String, NPWD As String, 習熟度 As 習熟度)
        <OperationContract> Function Set習熟度Async(NID As String, NPWD As String, 習熟度 As 習熟度) As Task
        <OperationContract> Sub SetRange習熟度(NID As String, NPWD As String, 習熟度c() As 習熟度)
        <OperationContract> Function SetRange習熟度Async(NID As String, NPWD As String, 習熟度c() As 習熟度) As Task
        <OperationContract> Sub Delete習熟度(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String)
        <OperationContract> Function Delete習熟度Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task
        ''' <summary>
        ''' Addクリア gets its クリア from a 利用者ID and 科目ID alone and returns it.
        ''' </summary>
        <OperationContract> Function Addクリア(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As クリア
        <OperationContract> Function AddクリアAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task(Of クリア)
        ''' <summary>
        ''' Addボーナス sends a whole ボーナス and returns the host's copy.
        ''' </summary>
        <OperationContract> Function Addボーナス(NID As String, NPWD As String, ボーナス As ボーナス) As ボーナス
        <OperationContract> Function AddボーナスAsync(NID As String, NPWD As String, ボーナス As ボーナス) As Task(Of ボーナス)
    End Interface

End Namespace
