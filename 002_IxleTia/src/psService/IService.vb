Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The premium service contract: every operation of ServiceClient.
    ''' </summary>
    <ServiceContract(Name:="IService", ConfigurationName:="psService.IService")>
    Partial Public Interface IService
        Inherits IServiceCalled
        ''' <summary>
        ''' Every operation in this contract takes NID and NPWD as its first two parameters. Most
        ''' come as a pair: a synchronous form and a Task-returning form with the same name plus
        ''' Async and the same parameters, which WCF treats as one operation. Operation and
        ''' parameter names shape the SOAP messages, so renaming either breaks the match with the
        ''' service. A new variant needs a new name, since contract operations cannot be overloaded.
        ''' The synchronous partner of this first member is declared last.
        ''' </summary>
        <OperationContract> Function GetグループBy管理者IDAsync(NID As String, NPWD As String, 管理者ID As Integer) As Task(Of グループ())
        ''' <summary>
        ''' Update and Delete operations are Subs, so the reply carries no data. Their Async forms
        ''' return a plain Task that completes when the reply arrives and rethrows a fault when
        ''' awaited.
        ''' </summary>
        <OperationContract> Sub Updateグループ(NID As String, NPWD As String, グループ As グループ)
        <OperationContract> Function UpdateグループAsync(NID As String, NPWD As String, グループ As グループ) As Task
        ''' <summary>
        ''' Deletes take an array of IDs, so one call can name several groups.
        ''' </summary>
        <OperationContract> Sub Deleteグループ(NID As String, NPWD As String, グループID() As Integer)
        <OperationContract> Function DeleteグループAsync(NID As String, NPWD As String, グループID() As Integer) As Task
        ''' <summary>
        ''' Takes no filter beyond the credentials.
        ''' </summary>
        <OperationContract> Function GetグループスクールAll(NID As String, NPWD As String) As グループスクール()
        <OperationContract> Function GetグループスクールAllAsync(NID As String, NPWD As String) As Task(Of グループスクール())
        ''' <summary>
        ''' Keyed by a single group ID, and it returns an array.
        ''' </summary>
        <OperationContract> Function Getグループポイントサマリー(NID As String, NPWD As String, グループID As Integer) As グループポイントサマリー()
        <OperationContract> Function GetグループポイントサマリーAsync(NID As String, NPWD As String, グループID As Integer) As Task(Of グループポイントサマリー())
        ''' <summary>
        ''' School IDs are Strings throughout this contract, while most other IDs are Integers.
        ''' </summary>
        <OperationContract> Function Get講座(NID As String, NPWD As String, スクールID As String) As 講座()
        <OperationContract> Function Get講座Async(NID As String, NPWD As String, スクールID As String) As Task(Of 講座())
        ''' <summary>
        ''' Add returns a 講座 in the reply, whereas Update returns nothing; a caller that needs the
        ''' object after adding takes it from this result.
        ''' </summary>
        <OperationContract> Function Add講座(NID As String, NPWD As String, 講座 As 講座) As 講座
        <OperationContract> Function Add講座Async(NID As String, NPWD As String, 講座 As 講座) As Task(Of 講座)
        <OperationContract> Sub Update講座(NID As String, NPWD As String, 講座 As 講座)
        <OperationContract> Function Update講座Async(NID As String, NPWD As String, 講座 As 講座) As Task
        <OperationContract> Sub Delete講座(NID As String, NPWD As String, 講座ID() As Integer)
        <OperationContract> Function Delete講座Async(NID As String, NPWD As String, 講座ID() As Integer) As Task
        ''' <summary>
        ''' 単元 follows the same Get/Add/Update/Delete shape as 講座, with the school ID as a String.
        ''' </summary>
        <OperationContract> Function Get単元(NID As String, NPWD As String, スクールID As String) As 単元()
        <OperationContract> Function Get単元Async(NID As String, NPWD As String, スクールID As String) As Task(Of 単元())
        <OperationContract> Function Add単元(NID As String, NPWD As String, 単元 As 単元) As 単元
        <OperationContract> Function Add単元Async(NID As String, NPWD As String, 単元 As 単元) As Task(Of 単元)
        <OperationContract> Sub Update単元(NID As String, NPWD As String, 単元 As 単元)
        <OperationContract> Function Update単元Async(NID As String, NPWD As String, 単元 As 単元) As Task
        <OperationContract> Sub Delete単元(NID As String, NPWD As String, 単元ID() As Integer)
        <OperationContract> Function Delete単元Async(NID As String, NPWD As String, 単元ID() As Integer) As Task
        ''' <summary>
        ''' 講座単元 follows that shape too.
        ''' </summary>
        <OperationContract> Function Get講座単元(NID As String, NPWD As String, スクールID As String) As 講座単元()
        <OperationContract> Function Get講座単元Async(NID As String, NPWD As String, スクールID As String) As Task(Of 講座単元())
        <OperationContract> Function Add講座単元(NID As String, NPWD As String, 講座単元 As 講座単元) As 講座単元
        <OperationContract> Function Add講座単元Async(NID As String, NPWD As String, 講座単元 As 講座単元) As Task(Of 講座単元)
        <OperationContract> Sub Update講座単元(NID As String, NPWD As String, 講座単元 As 講座単元)
        <OperationContract> Function Update講座単元Async(NID As String, NPWD As String, 講座単元 As 講座単元) As Task
        ''' <summary>
        ''' Unlike the other deletes in this group, 講座単元 IDs are passed as Strings.
        ''' </summary>
        <OperationContract> Sub Delete講座単元(NID As String, NPWD As String, 講座単元ID() As String)
        <OperationContract> Function Delete講座単元Async(NID As String, NPWD As String, 講座単元ID() As String) As Task
        ''' <summary>
        ''' Links of users to 講座単元 can be read for a whole school or for one user.
        ''' </summary>
        <OperationContract> Function Get講座単元利用者(NID As String, NPWD As String, スクールID As String) As 講座単元利用者()
        <OperationContract> Function Get講座単元利用者Async(NID As String, NPWD As String, スクールID As String) As Task(Of 講座単元利用者())
        <OperationContract> Function Get講座単元利用者By利用者ID(NID As String, NPWD As String, 利用者ID As Integer) As 講座単元利用者()
        <OperationContract> Function Get講座単元利用者By利用者IDAsync(NID As String, NPWD As String, 利用者ID As Integer) As Task(Of 講座単元利用者())
        <OperationContract> Function Add講座単元利用者(NID As String, NPWD As String, 講座単元利用者 As 講座単元利用者) As 講座単元利用者
        <OperationContract> Function Add講座単元利用者Async(NID As String, NPWD As String, 講座単元利用者 As 講座単元利用者) As Task(Of 講座単元利用者)
        ''' <summary>
        ''' AddRange sends an array in one call and returns an array of 講座単元利用者.
        ''' </summary>
        <OperationContract> Function AddRange講座単元利用者(NID As String, NPWD As String, 講座単元利用者c() As 講座単元利用者) As 講座単元利用者()
        <OperationContract> Function AddRange講座単元利用者Async(NID As String, NPWD As String, 講座単元利用者c() As 講座単元利用者) As Task(Of 講座単元利用者())
        ''' <summary>
        ''' Takes UserCondition2 instead of UserCondition; the extra 2 keeps its name apart from
        ''' GetUsersByConditionEnc2, which takes the older condition type.
        ''' </summary>
        <OperationContract> Function GetUsersByConditionEnc22(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As 利用者()
        <OperationContract> Function GetUsersByConditionEnc22Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Task(Of 利用者())
        ''' <summary>
        ''' Filters by the course ID as well as the condition; the plain and Enc forms further down
        ''' take the same parameters under other names.
        ''' </summary>
        <OperationContract> Function GetUsersByConditionIsNotBelongToTheCourseEnc2(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As 利用者()
        <OperationContract> Function GetUsersByConditionIsNotBelongToTheCourseEnc2Async(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As Task(Of 利用者())
        ''' <summary>
        ''' Enc2 forms for one course ID and, below, for an array of course IDs.
        ''' </summary>
        <OperationContract> Function GetUsersByCourseIDEnc2(NID As String, NPWD As String, CourseID As Integer) As 利用者()
        <OperationContract> Function GetUsersByCourseIDEnc2Async(NID As String, NPWD As String, CourseID As Integer) As Task(Of 利用者())
        <OperationContract> Function GetUsersByCourseIDcEnc2(NID As String, NPWD As String, CourseIDc() As Integer) As 利用者()
        <OperationContract> Function GetUsersByCourseIDcEnc2Async(NID As String, NPWD As String, CourseIDc() As Integer) As Task(Of 利用者())
        ''' <summary>
        ''' Returns a single 利用者, not an array.
        ''' </summary>
        <OperationContract> Function GetUserByUserIDEnc2(NID As String, NPWD As String, UserID As Integer) As 利用者
        <OperationContract> Function GetUserByUserIDEnc2Async(NID As String, NPWD As String, UserID As Integer) As Task(Of 利用者)
        <OperationContract> Function GetUsersBySchoolIDEnc2(NID As String, NPWD As String, SchoolID As String) As 利用者()
        <OperationContract> Function GetUsersBySchoolIDEnc2Async(NID As String, NPWD As String, SchoolID As String) As Task(Of 利用者())
        <OperationContract> Function GetUsersByLoginIDEnc2(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As 利用者()
        <OperationContract> Function GetUsersByLoginIDEnc2Async(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As Task(Of 利用者())
        ''' <summary>
        ''' Adds many users in one Sub call, and nothing comes back in the reply.
        ''' </summary>
        <OperationContract> Sub AddUsers(NID As String, NPWD As String, Users() As 利用者)
        <OperationContract> Function AddUsersAsync(NID As String, NPWD As String, Users() As 利用者) As Task
        ''' <summary>
        ''' 利用者科目データ can be read per user, per course, per course-user IDs or per user IDs. The
        ''' first three also take an array of subject IDs.
        ''' </summary>
        <OperationContract> Function Get利用者科目データ(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As 利用者科目データ()
        <OperationContract> Function Get利用者科目データAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task(Of 利用者科目データ())
        <OperationContract> Function Get利用者科目データByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As 利用者科目データ()
        <OperationContract> Function Get利用者科目データByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of 利用者科目データ())
        ''' <summary>
        ''' Takes two arrays: course-user IDs and subject IDs.
        ''' </summary>
        <OperationContract> Function Get利用者科目データByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As 利用者科目データ()
        <OperationContract> Function Get利用者科目データByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of 利用者科目データ())
        <OperationContract> Function Get利用者科目データByUsersID(NID As String, NPWD As String, UsersID() As Integer) As 利用者科目データ()
        <OperationContract> Function Get利用者科目データByUsersIDAsync(NID As String, NPWD As String, UsersID() As Integer) As Task(Of 利用者科目データ())
        ''' <summary>
        ''' Set takes one record and returns nothing.
        ''' </summary>
        <OperationContract> Sub Set利用者科目データ(NID As String, NPWD As String, 利用者科目データ As 利用者科目データ)
        <OperationContract> Function Set利用者科目データAsync(NID As String, NPWD As String, 利用者科目データ As 利用者科目データ) As Task
        ''' <summary>
        ''' WCF serializes the Dictionary from String to Integer as a list of key/value pairs.
        ''' </summary>
        <OperationContract> Sub Set利用者科目データ_問題数(NID As String, NPWD As String, 利用者ID As Integer, 科目ID_問題数c As System.Collections.Generic.Dictionary(Of String, Integer))
        <OperationContract> Function Set利用者科目データ_問題数Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID_問題数c As System.Collections.Generic.Dictionary(Of String, Integer)) As Task
        ''' <summary>
        ''' 学習科目ログ reads are keyed by course, by course-user IDs or by user, each with an array of
        ''' subject IDs.
        ''' </summary>
        <OperationContract> Function Get学習科目ログByコースID_科目ID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As 学習科目ログ()
        <OperationContract> Function Get学習科目ログByコースID_科目IDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of 学習科目ログ())
        <OperationContract> Function Get学習科目ログByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As 学習科目ログ()
        <OperationContract> Function Get学習科目ログByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of 学習科目ログ())
        <OperationContract> Function Get学習科目ログBy利用者ID_科目ID(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As 学習科目ログ()
        <OperationContract> Function Get学習科目ログBy利用者ID_科目IDAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task(Of 学習科目ログ())
        ''' <summary>
        ''' Set学習科目ログ and Set学習科目ログ2 have the same parameters and differ only in name, so each is a
        ''' separate operation.
        ''' </summary>
        <OperationContract> Sub Set学習科目ログ(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ)
        <OperationContract> Function Set学習科目ログAsync(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ) As Task
        <OperationContract> Sub Set学習科目ログ2(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ)
        <OperationContract> Function Set学習科目ログ2Async(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ) As Task
        ''' <summary>
        ''' Takes an array of school IDs, unlike the single String school ID of most operations.
        ''' </summary>
        <OperationContract> Function Get学習問題ログByスクールID(NID As String, NPWD As String, スクールID() As String) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログByスクールIDAsync(NID As String, NPWD As String, スクールID() As String) As Task(Of 学習問題ログ())
        <OperationContract> Function Get学習問題ログByコースID(NID As String, NPWD As String, コースID As Integer) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習問題ログ())
        ''' <summary>
        ''' The delete is keyed by user IDs, not by log IDs.
        ''' </summary>
        <OperationContract> Sub Delete学習問題ログ(NID As String, NPWD As String, 利用者ID() As Integer)
        <OperationContract> Function Delete学習問題ログAsync(NID As String, NPWD As String, 利用者ID() As Integer) As Task
        ''' <summary>
        ''' 習熟度 reads: Get takes one subject ID, while the GetRange forms take an array of subject
        ''' IDs with a user, a course or course-user IDs.
        ''' </summary>
        <OperationContract> Function Get習熟度データByUsersID(NID As String, NPWD As String, UsersID() As Integer) As 習熟度データ()
        <OperationContract> Function Get習熟度データByUsersIDAsync(NID As String, NPWD As String, UsersID() As Integer) As Task(Of 習熟度データ())
        <OperationContract> Function Get習熟度(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As 習熟度()
        <OperationContract> Function Get習熟度Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task(Of 習熟度())
        <OperationContract> Function GetRange習熟度(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As 習熟度()
        <OperationContract> Function GetRange習熟度Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task(Of 習熟度())
        <OperationContract> Function GetRange習熟度ByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As 習熟度()
        <OperationContract> Function GetRange習熟度ByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of 習熟度())
        <OperationContract> Function GetRange習熟度Byコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As 習熟度()
        <OperationContract> Function GetRange習熟度Byコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of 習熟度())
        ''' <summary>
        ''' ポイントサマリー operations take the whole 利用者 object rather than a user ID, so the whole object
        ''' is serialized into each request.
        ''' </summary>
        <OperationContract> Function Getポイントサマリー(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String) As ポイントサマリー()
        <OperationContract> Function GetポイントサマリーAsync(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String) As Task(Of ポイントサマリー())
        <OperationContract> Function GetRangeポイントサマリー(NID As String, NPWD As String, 利用者 As 利用者, 科目ID() As String) As ポイントサマリー()
        <OperationContract> Function GetRangeポイントサマリーAsync(NID As String, NPWD As String, 利用者 As 利用者, 科目ID() As String) As Task(Of ポイントサマリー())
        <OperationContract> Function GetRangeポイントサマリーByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As ポイントサマリー()
        <OperationContract> Function GetRangeポイントサマリーByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of ポイントサマリー())
        ''' <summary>
        ''' Set returns an array of ポイントサマリー, unlike the Set operations elsewhere in this contract,
        ''' which are Subs.
        ''' </summary>
        <OperationContract> Function Setポイントサマリー(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String) As ポイントサマリー()
        <OperationContract> Function SetポイントサマリーAsync(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String) As Task(Of ポイントサマリー())
        ''' <summary>
        ''' クリア can be read per user, per course-user IDs or per user IDs.
        ''' </summary>
        <OperationContract> Function Getクリア(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As クリア()
        <OperationContract> Function GetクリアAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task(Of クリア())
        <OperationContract> Function GetクリアByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As クリア()
        <OperationContract> Function GetクリアByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of クリア())
        <OperationContract> Function GetクリアByUsersID(NID As String, NPWD As String, UsersID() As Integer) As クリア()
        <OperationContract> Function GetクリアByUsersIDAsync(NID As String, NPWD As String, UsersID() As Integer) As Task(Of クリア())
        ''' <summary>
        ''' ボーナス is read per user or per course, each with subject IDs.
        ''' </summary>
        <OperationContract> Function Getボーナス(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As ボーナス()
        <OperationContract> Function GetボーナスAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task(Of ボーナス())
        <OperationContract> Function GetボーナスByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As ボーナス()
        <OperationContract> Function GetボーナスByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of ボーナス())
        ''' <summary>
        ''' Task reads take arrays of plan IDs and subject IDs.
        ''' </summary>
        <OperationContract> Function GetRange学習計画タスクBy科目ID(NID As String, NPWD As String, 学習計画cID() As Integer, 科目ID() As String) As 学習計画タスク()
        <OperationContract> Function GetRange学習計画タスクBy科目IDAsync(NID As String, NPWD As String, 学習計画cID() As Integer, 科目ID() As String) As Task(Of 学習計画タスク())
        ''' <summary>
        ''' Add returns the task, and Update returns nothing.
        ''' </summary>
        <OperationContract> Function Add学習計画タスク(NID As String, NPWD As String, 学習計画タスク As 学習計画タスク) As 学習計画タスク
        <OperationContract> Function Add学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスク As 学習計画タスク) As Task(Of 学習計画タスク)
        <OperationContract> Sub Update学習計画タスク(NID As String, NPWD As String, 学習計画タスク As 学習計画タスク)
        <OperationContract> Function Update学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスク As 学習計画タスク) As Task
        ''' <summary>
        ''' Templates follow the same shape as tasks, plus UpdateRange for several at once.
        ''' </summary>
        <OperationContract> Function GetRange学習計画タスクテンプレートBy科目ID(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer, 科目ID() As String) As 学習計画タスクテンプレート()
        <OperationContract> Function GetRange学習計画タスクテンプレートBy科目IDAsync(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer, 科目ID() As String) As Task(Of 学習計画タスクテンプレート())
        <OperationContract> Function Add学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレート As 学習計画タスクテンプレート) As 学習計画タスクテンプレート
        <OperationContract> Function Add学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレート As 学習計画タスクテンプレート) As Task(Of 学習計画タスクテンプレート)
        <OperationContract> Sub Update学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレート As 学習計画タスクテンプレート)
        <OperationContract> Function Update学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレート As 学習計画タスクテンプレート) As Task
        <OperationContract> Sub UpdateRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレート() As 学習計画タスクテンプレート)
        <OperationContract> Function UpdateRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレート() As 学習計画タスクテンプレート) As Task
        ''' <summary>
        ''' CAT環境設定 deletes take whole objects, singly or as an array, not IDs.
        ''' </summary>
        <OperationContract> Sub DeleteCAT環境設定(NID As String, NPWD As String, CAT環境設定 As CAT環境設定)
        <OperationContract> Function DeleteCAT環境設定Async(NID As String, NPWD As String, CAT環境設定 As CAT環境設定) As Task
        <OperationContract> Sub DeleteRangeCAT環境設定(NID As String, NPWD As String, CAT環境設定() As CAT環境設定)
        <OperationContract> Function DeleteRangeCAT環境設定Async(NID As String, NPWD As String, CAT環境設定() As CAT環境設定) As Task
        ''' <summary>
        ''' 試験ログ is read per user, per course with subject IDs, or per course-user IDs with subject
        ''' IDs.
        ''' </summary>
        <OperationContract> Function Get試験ログ(NID As String, NPWD As String, 利用者ID As Integer) As 試験ログ()
        <OperationContract> Function Get試験ログAsync(NID As String, NPWD As String, 利用者ID As Integer) As Task(Of 試験ログ())
        <OperationContract> Function Get試験ログByコースID_科目ID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As 試験ログ()
        <OperationContract> Function Get試験ログByコースID_科目IDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of 試験ログ())
        <OperationContract> Function Get試験ログByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As 試験ログ()
        <OperationContract> Function Get試験ログByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of 試験ログ())
        ''' <summary>
        ''' Delete takes an array of 試験ログ IDs.
        ''' </summary>
        <OperationContract> Sub Delete試験ログ(NID As String, NPWD As String, 試験ログID() As Integer)
        <OperationContract> Function Delete試験ログAsync(NID As String, NPWD As String, 試験ログID() As Integer) As Task
        ''' <summary>
        ''' This CATログ分析 family selects by log IDs, by course IDs, by school ID, or by school ID
        ''' with two 集計単位 strings. Every form except the log-ID one also takes Skip and Take counts.
        ''' </summary>
        <OperationContract> Function GetCATログForCATログ分析ByCATログID(NID As String, NPWD As String, 科目ID As String, CATログID() As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析ByCATログIDAsync(NID As String, NPWD As String, 科目ID As String, CATログID() As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析Async(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析ByスクールID(NID As String, NPWD As String, 科目ID As String, スクールID As String, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析ByスクールIDAsync(NID As String, NPWD As String, 科目ID As String, スクールID As String, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析By集計単位(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析By集計単位Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, Skip As Integer, Take As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' The _削除 forms take exactly the same parameters as their counterparts above and differ
        ''' only in name.
        ''' </summary>
        <OperationContract> Function GetCATログForCATログ分析_削除(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析_削除Async(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析ByスクールID_削除(NID As String, NPWD As String, 科目ID As String, スクールID As String, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析ByスクールID_削除Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, Skip As Integer, Take As Integer) As Task(Of CATログ())
        <OperationContract> Function GetCATログForCATログ分析By集計単位_削除(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCATログ分析By集計単位_削除Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, Skip As Integer, Take As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' Its parameters match the course-ID form of CATログ分析.
        ''' </summary>
        <OperationContract> Function GetCATログForCAT可視化ツール_期間指定なし(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, Skip As Integer, Take As Integer) As CATログ()
        <OperationContract> Function GetCATログForCAT可視化ツール_期間指定なしAsync(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, Skip As Integer, Take As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' Takes a score and a test time as Integers, alongside the subject and Office区分.
        ''' </summary>
        <OperationContract> Function GetCATログ_ランク検証(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 得点 As Integer, 試験実施時間 As Integer) As CATログ()
        <OperationContract> Function GetCATログ_ランク検証Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 得点 As Integer, 試験実施時間 As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' Takes only a subject and an Office区分.
        ''' </summary>
        <OperationContract> Function GetCATログ_All_中断した試験を含む(NID As String, NPWD As String, 科目ID As String, Office区分 As String) As CATログ()
        <OperationContract> Function GetCATログ_All_中断した試験を含むAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String) As Task(Of CATログ())
        ''' <summary>
        ''' 上位割合 and 上位順位 are nullable, so either can be sent as Nothing.
        ''' </summary>
        <OperationContract> Function GetCATログ_全国大学生(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As CATログ()
        <OperationContract> Function GetCATログ_全国大学生Async(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 上位割合 As Double?, 上位順位 As Integer?) As Task(Of CATログ())
        ''' <summary>
        ''' Login info for users and administrators, each looked up by school ID and login ID.
        ''' </summary>
        <OperationContract> Function GetUserLoginInfo(NID As String, NPWD As String, SchoolID As String, LoginID As String) As UserLoginInfo
        <OperationContract> Function GetUserLoginInfoAsync(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of UserLoginInfo)
        <OperationContract> Function GetAdministratorLoginInfo(NID As String, NPWD As String, SchoolID As String, LoginID As String) As AdministratorLoginInfo
        <OperationContract> Function GetAdministratorLoginInfoAsync(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of AdministratorLoginInfo)
        ''' <summary>
        ''' Returns one 年度 for a school and an Integer year.
        ''' </summary>
        <OperationContract> Function GetYearByYear(NID As String, NPWD As String, SchoolID As String, Year As Integer) As 年度
        <OperationContract> Function GetYearByYearAsync(NID As String, NPWD As String, SchoolID As String, Year As Integer) As Task(Of 年度)
        ''' <summary>
        ''' Reads every 学部, with no school filter.
        ''' </summary>
        <OperationContract> Function GetDepartmentsAll(NID As String, NPWD As String) As 学部()
        <OperationContract> Function GetDepartmentsAllAsync(NID As String, NPWD As String) As Task(Of 学部())
        ''' <summary>
        ''' AddDepartment is a Sub, so the reply carries no 学部 back.
        ''' </summary>
        <OperationContract> Sub AddDepartment(NID As String, NPWD As String, Department As 学部)
        <OperationContract> Function AddDepartmentAsync(NID As String, NPWD As String, Department As 学部) As Task
        ''' <summary>
        ''' Subjects are keyed by a String ID here, while custom subjects below use Integer IDs.
        ''' </summary>
        <OperationContract> Function GetSubject(NID As String, NPWD As String, SubjectID As String) As 科目
        <OperationContract> Function GetSubjectAsync(NID As String, NPWD As String, SubjectID As String) As Task(Of 科目)
        <OperationContract> Sub UpdateSubject(NID As String, NPWD As String, Subject As 科目)
        <OperationContract> Function UpdateSubjectAsync(NID As String, NPWD As String, Subject As 科目) As Task
        ''' <summary>
        ''' Parameter names here, such as Subjecst, are part of the message WCF builds, so they must
        ''' match the names the service expects.
        ''' </summary>
        <OperationContract> Sub UpdateRangeSubject(NID As String, NPWD As String, Subjecst() As 科目)
        <OperationContract> Function UpdateRangeSubjectAsync(NID As String, NPWD As String, Subjecst() As 科目) As Task
        ''' <summary>
        ''' AddSubject returns a 科目, unlike UpdateSubject.
        ''' </summary>
        <OperationContract> Function AddSubject(NID As String, NPWD As String, Subject As 科目) As 科目
        <OperationContract> Function AddSubjectAsync(NID As String, NPWD As String, Subject As 科目) As Task(Of 科目)
        ''' <summary>
        ''' カスタム科目 has reads, range updates and range adds; AddRange returns an array.
        ''' </summary>
        <OperationContract> Function GetCustomSubjects(NID As String, NPWD As String) As カスタム科目()
        <OperationContract> Function GetCustomSubjectsAsync(NID As String, NPWD As String) As Task(Of カスタム科目())
        <OperationContract> Function GetCustomSubject(NID As String, NPWD As String, SubjectID As Integer) As カスタム科目
        <OperationContract> Function GetCustomSubjectAsync(NID As String, NPWD As String, SubjectID As Integer) As Task(Of カスタム科目)
        <OperationContract> Sub UpdateRangeCustomSubjects(NID As String, NPWD As String, Subjects() As カスタム科目)
        <OperationContract> Function UpdateRangeCustomSubjectsAsync(NID As String, NPWD As String, Subjects() As カスタム科目) As Task
        <OperationContract> Function AddRangeCustomSubjects(NID As String, NPWD As String, Subjects() As カスタム科目) As カスタム科目()
        <OperationContract> Function AddRangeCustomSubjectsAsync(NID As String, NPWD As String, Subjects() As カスタム科目) As Task(Of カスタム科目())
        ''' <summary>
        ''' GetCourses takes no filter beyond the credentials.
        ''' </summary>
        <OperationContract> Function GetCourses(NID As String, NPWD As String) As コース()
        <OperationContract> Function GetCoursesAsync(NID As String, NPWD As String) As Task(Of コース())
        <OperationContract> Function GetCourseByCourseID(NID As String, NPWD As String, CourseID As Integer) As コース
        <OperationContract> Function GetCourseByCourseIDAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of コース)
        ''' <summary>
        ''' AddCourse is a Sub and returns nothing, unlike Add講座.
        ''' </summary>
        <OperationContract> Sub AddCourse(NID As String, NPWD As String, Course As コース)
        <OperationContract> Function AddCourseAsync(NID As String, NPWD As String, Course As コース) As Task
        ''' <summary>
        ''' Mail messages use a String ID, while course mail messages use an Integer ID.
        ''' </summary>
        <OperationContract> Function GetMailMessage(NID As String, NPWD As String, MailMessageID As String) As メールメッセージ
        <OperationContract> Function GetMailMessageAsync(NID As String, NPWD As String, MailMessageID As String) As Task(Of メールメッセージ)
        <OperationContract> Function GetCourseMailMessages(NID As String, NPWD As String, CourseID As Integer) As コースメールメッセージ()
        <OperationContract> Function GetCourseMailMessagesAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of コースメールメッセージ())
        <OperationContract> Function GetCourseMailMessage(NID As String, NPWD As String, CourseMailMessageID As Integer) As コースメールメッセージ
        <OperationContract> Function GetCourseMailMessageAsync(NID As String, NPWD As String, CourseMailMessageID As Integer) As Task(Of コースメールメッセージ)
        <OperationContract> Sub UpdateCourseMailMessage(NID As String, NPWD As String, CourseMailMessage As コースメールメッセージ)
        <OperationContract> Function UpdateCourseMailMessageAsync(NID As String, NPWD As String, CourseMailMessage As コースメールメッセージ) As Task
        <OperationContract> Sub AddCourseMailMessage(NID As String, NPWD As String, CourseMailMessage As コースメールメッセージ)
        <OperationContract> Function AddCourseMailMessageAsync(NID As String, NPWD As String, CourseMailMessage As コースメールメッセージ) As Task
        ''' <summary>
        ''' Deletes several course mail messages by an ID array.
        ''' </summary>
        <OperationContract> Sub DeleteCourseMailMessages(NID As String, NPWD As String, CourseMailMessageID() As Integer)
        <OperationContract> Function DeleteCourseMailMessagesAsync(NID As String, NPWD As String, CourseMailMessageID() As Integer) As Task
        ''' <summary>
        ''' Takes school IDs and a non-nullable start and end date.
        ''' </summary>
        <OperationContract> Function GetAdministratorsBySchoolID_RegistrationDate(NID As String, NPWD As String, SchoolID() As String, StartDate As Date, EndDate As Date) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolID_RegistrationDateAsync(NID As String, NPWD As String, SchoolID() As String, StartDate As Date, EndDate As Date) As Task(Of 管理者())
        ''' <summary>
        ''' Administrator reads come in plain, Enc and Enc2 forms with matching keys: all
        ''' administrators, one school, several schools, one course and one login ID. The Enc and
        ''' Enc2 forms add a read by administrator ID.
        ''' </summary>
        <OperationContract> Function GetAdministrators(NID As String, NPWD As String) As 管理者()
        <OperationContract> Function GetAdministratorsAsync(NID As String, NPWD As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsBySchoolID(NID As String, NPWD As String, SchoolID As String) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsBySchoolsID(NID As String, NPWD As String, SchoolID() As String) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolsIDAsync(NID As String, NPWD As String, SchoolID() As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsByCourseID(NID As String, NPWD As String, CourseID As Integer) As 管理者()
        <OperationContract> Function GetAdministratorsByCourseIDAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorByLoginID(NID As String, NPWD As String, SchoolID As String, LoginID As String) As 管理者
        <OperationContract> Function GetAdministratorByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of 管理者)
        ''' <summary>
        ''' Course-administrator links are read by course or by administrator ID.
        ''' </summary>
        <OperationContract> Function GetCourseAdministratorsByCourseID(NID As String, NPWD As String, CourseID As Integer) As コース管理者()
        <OperationContract> Function GetCourseAdministratorsByCourseIDAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of コース管理者())
        <OperationContract> Function GetCourseAdministratorsByAdminID(NID As String, NPWD As String, AdministratorID As Integer) As コース管理者()
        <OperationContract> Function GetCourseAdministratorsByAdminIDAsync(NID As String, NPWD As String, AdministratorID As Integer) As Task(Of コース管理者())
        ''' <summary>
        ''' Returns an Integer count for one school.
        ''' </summary>
        <OperationContract> Function GetCountAdministrators(NID As String, NPWD As String, SchoolID As String) As Integer
        <OperationContract> Function GetCountAdministratorsAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of Integer)
        ''' <summary>
        ''' Returns only the login IDs of a school's administrators, as Strings.
        ''' </summary>
        <OperationContract> Function GetAdministratorsLoginIDBySchoolID(NID As String, NPWD As String, SchoolID As String) As String()
        <OperationContract> Function GetAdministratorsLoginIDBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of String())
        <OperationContract> Function GetAdministratorsEnc(NID As String, NPWD As String) As 管理者()
        <OperationContract> Function GetAdministratorsEncAsync(NID As String, NPWD As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsBySchoolIDEnc(NID As String, NPWD As String, SchoolID As String) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolIDEncAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsBySchoolsIDEnc(NID As String, NPWD As String, SchoolID() As String) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolsIDEncAsync(NID As String, NPWD As String, SchoolID() As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorByAdminIDEnc(NID As String, NPWD As String, AdministratorID As Integer) As 管理者
        <OperationContract> Function GetAdministratorByAdminIDEncAsync(NID As String, NPWD As String, AdministratorID As Integer) As Task(Of 管理者)
        <OperationContract> Function GetAdministratorsByCourseIDEnc(NID As String, NPWD As String, CourseID As Integer) As 管理者()
        <OperationContract> Function GetAdministratorsByCourseIDEncAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorByLoginIDEnc(NID As String, NPWD As String, SchoolID As String, LoginID As String) As 管理者
        <OperationContract> Function GetAdministratorByLoginIDEncAsync(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of 管理者)
        <OperationContract> Function GetAdministratorsEnc2(NID As String, NPWD As String) As 管理者()
        <OperationContract> Function GetAdministratorsEnc2Async(NID As String, NPWD As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsBySchoolIDEnc2(NID As String, NPWD As String, SchoolID As String) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolIDEnc2Async(NID As String, NPWD As String, SchoolID As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorsBySchoolsIDEnc2(NID As String, NPWD As String, SchoolID() As String) As 管理者()
        <OperationContract> Function GetAdministratorsBySchoolsIDEnc2Async(NID As String, NPWD As String, SchoolID() As String) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorByAdminIDEnc2(NID As String, NPWD As String, AdministratorID As Integer) As 管理者
        <OperationContract> Function GetAdministratorByAdminIDEnc2Async(NID As String, NPWD As String, AdministratorID As Integer) As Task(Of 管理者)
        <OperationContract> Function GetAdministratorsByCourseIDEnc2(NID As String, NPWD As String, CourseID As Integer) As 管理者()
        <OperationContract> Function GetAdministratorsByCourseIDEnc2Async(NID As String, NPWD As String, CourseID As Integer) As Task(Of 管理者())
        <OperationContract> Function GetAdministratorByLoginIDEnc2(NID As String, NPWD As String, SchoolID As String, LoginID As String) As 管理者
        <OperationContract> Function GetAdministratorByLoginIDEnc2Async(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of 管理者)
        ''' <summary>
        ''' Administrators are added singly or as an array; every add here is a Sub.
        ''' </summary>
        <OperationContract> Sub AddAdministrator(NID As String, NPWD As String, Administrator As 管理者)
        <OperationContract> Function AddAdministratorAsync(NID As String, NPWD As String, Administrator As 管理者) As Task
        <OperationContract> Sub AddAdministrators(NID As String, NPWD As String, Administrators() As 管理者)
        <OperationContract> Function AddAdministratorsAsync(NID As String, NPWD As String, Administrators() As 管理者) As Task
        <OperationContract> Sub AddCourseAdministrator(NID As String, NPWD As String, CourseAdministrator As コース管理者)
        <OperationContract> Function AddCourseAdministratorAsync(NID As String, NPWD As String, CourseAdministrator As コース管理者) As Task
        ''' <summary>
        ''' User reads by school IDs and a date range, with the same parameters as the administrator
        ''' form above.
        ''' </summary>
        <OperationContract> Function GetUsersBySchoolID_RegistrationDate(NID As String, NPWD As String, SchoolID() As String, StartDate As Date, EndDate As Date) As 利用者()
        <OperationContract> Function GetUsersBySchoolID_RegistrationDateAsync(NID As String, NPWD As String, SchoolID() As String, StartDate As Date, EndDate As Date) As Task(Of 利用者())
        <OperationContract> Function GetUsers(NID As String, NPWD As String) As 利用者()
        <OperationContract> Function GetUsersAsync(NID As String, NPWD As String) As Task(Of 利用者())
        <OperationContract> Function GetUsersByUserID(NID As String, NPWD As String, UserID() As Integer) As 利用者()
        <OperationContract> Function GetUsersByUserIDAsync(NID As String, NPWD As String, UserID() As Integer) As Task(Of 利用者())
        ''' <summary>
        ''' Condition reads take a school ID and a UserCondition. The count forms below take the
        ''' same pair and return an Integer.
        ''' </summary>
        <OperationContract> Function GetUsersByCondition(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As 利用者()
        <OperationContract> Function GetUsersByConditionAsync(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As Task(Of 利用者())
        <OperationContract> Function GetUsersByConditionIsNotBelongToTheCourse(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As 利用者()
        <OperationContract> Function GetUsersByConditionIsNotBelongToTheCourseAsync(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As Task(Of 利用者())
        ''' <summary>
        ''' Users for an array of course IDs.
        ''' </summary>
        <OperationContract> Function GetUsersByCourseIDc(NID As String, NPWD As String, CourseIDc() As Integer) As 利用者()
        <OperationContract> Function GetUsersByCourseIDcAsync(NID As String, NPWD As String, CourseIDc() As Integer) As Task(Of 利用者())
        ''' <summary>
        ''' Returns a Dictionary keyed by Integer with String values for one school.
        ''' </summary>
        <OperationContract> Function GetUserIDAndLoginIDBySchoolID(NID As String, NPWD As String, SchoolID As String) As System.Collections.Generic.Dictionary(Of Integer, String)
        <OperationContract> Function GetUserIDAndLoginIDBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of System.Collections.Generic.Dictionary(Of Integer, String))
        <OperationContract> Function GetCountUsers(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As Integer
        <OperationContract> Function GetCountUsersAsync(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As Task(Of Integer)
        ''' <summary>
        ''' Returns a Dictionary keyed by Integer with Integer values, in one call for an array of
        ''' course IDs.
        ''' </summary>
        <OperationContract> Function GetCountUsersDyCourseIDc(NID As String, NPWD As String, CourseIDc() As Integer) As System.Collections.Generic.Dictionary(Of Integer, Integer)
        <OperationContract> Function GetCountUsersDyCourseIDcAsync(NID As String, NPWD As String, CourseIDc() As Integer) As Task(Of System.Collections.Generic.Dictionary(Of Integer, Integer))
        <OperationContract> Function GetCountUsersIsNotBelongToTheCourse(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As Integer
        <OperationContract> Function GetCountUsersIsNotBelongToTheCourseAsync(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As Task(Of Integer)
        ''' <summary>
        ''' Takes a list of login IDs along with the school and course and returns a String array.
        ''' </summary>
        <OperationContract> Function GetUserLoginIDcIsNotBelongToCourse(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, UserLoginIDc() As String) As String()
        <OperationContract> Function GetUserLoginIDcIsNotBelongToCourseAsync(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, UserLoginIDc() As String) As Task(Of String())
        ''' <summary>
        ''' Returns a String array for one school.
        ''' </summary>
        <OperationContract> Function GetUserDepartments(NID As String, NPWD As String, SchoolID As String) As String()
        <OperationContract> Function GetUserDepartmentsAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of String())
        ''' <summary>
        ''' Enc forms of the user reads. The Enc forms for a single course, a single user, a whole
        ''' school and login IDs sit in the other part of this partial interface.
        ''' </summary>
        <OperationContract> Function GetUsersEnc(NID As String, NPWD As String) As 利用者()
        <OperationContract> Function GetUsersEncAsync(NID As String, NPWD As String) As Task(Of 利用者())
        <OperationContract> Function GetUsersByUserIDEnc(NID As String, NPWD As String, UserID() As Integer) As 利用者()
        <OperationContract> Function GetUsersByUserIDEncAsync(NID As String, NPWD As String, UserID() As Integer) As Task(Of 利用者())
        <OperationContract> Function GetUsersByConditionEnc(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As 利用者()
        <OperationContract> Function GetUsersByConditionEncAsync(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As Task(Of 利用者())
        <OperationContract> Function GetUsersByConditionIsNotBelongToTheCourseEnc(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As 利用者()
        <OperationContract> Function GetUsersByConditionIsNotBelongToTheCourseEncAsync(NID As String, NPWD As String, SchoolID As String, CourseID As Integer, Condition As UserCondition) As Task(Of 利用者())
        ''' <summary>
        ''' Only a Task-returning form exists. Its コースID is a String and 年 is nullable.
        ''' </summary>
        <OperationContract> Function GetCATログByCATログID_コースID_WithinYearsAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, コースID As String, CATログID() As Integer, 年 As Integer?) As Task(Of CATログ())
        ''' <summary>
        ''' CATログ by course-user IDs and subject IDs.
        ''' </summary>
        <OperationContract> Function GetCATログByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As CATログ()
        <OperationContract> Function GetCATログByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of CATログ())
        ''' <summary>
        ''' Office区分 and the school IDs are arrays, and the start and end dates are nullable.
        ''' </summary>
        <OperationContract> Function GetCATログByスクールID期間指定(NID As String, NPWD As String, 科目ID As String, Office区分() As String, スクールID() As String, startDate As Date?, endDate As Date?) As CATログ()
        <OperationContract> Function GetCATログByスクールID期間指定Async(NID As String, NPWD As String, 科目ID As String, Office区分() As String, スクールID() As String, startDate As Date?, endDate As Date?) As Task(Of CATログ())
        ''' <summary>
        ''' Update takes one log or an array of logs.
        ''' </summary>
        <OperationContract> Sub UpdateCATログ(NID As String, NPWD As String, CATログ As CATログ)
        <OperationContract> Function UpdateCATログAsync(NID As String, NPWD As String, CATログ As CATログ) As Task
        <OperationContract> Sub UpdateRangeCATログ(NID As String, NPWD As String, CATログ() As CATログ)
        <OperationContract> Function UpdateRangeCATログAsync(NID As String, NPWD As String, CATログ() As CATログ) As Task
        ''' <summary>
        ''' Delete, DeletePermanently and DeleteCancel each take one Integer log ID.
        ''' </summary>
        <OperationContract> Sub DeleteCATログ(NID As String, NPWD As String, CATログID As Integer)
        <OperationContract> Function DeleteCATログAsync(NID As String, NPWD As String, CATログID As Integer) As Task
        <OperationContract> Sub DeletePermanentlyCATログ(NID As String, NPWD As String, CATログID As Integer)
        <OperationContract> Function DeletePermanentlyCATログAsync(NID As String, NPWD As String, CATログID As Integer) As Task
        <OperationContract> Sub DeleteCancelCATログ(NID As String, NPWD As String, CATログID As Integer)
        <OperationContract> Function DeleteCancelCATログAsync(NID As String, NPWD As String, CATログID As Integer) As Task
        ''' <summary>
        ''' CAL分析ツール reads take subject IDs and user IDs; the CATログ form takes one subject and an
        ''' Office区分.
        ''' </summary>
        <OperationContract> Function Get学習科目ログForCAL分析ツール(NID As String, NPWD As String, 科目ID() As String, 利用者ID() As Integer) As 学習科目ログ()
        <OperationContract> Function Get学習科目ログForCAL分析ツールAsync(NID As String, NPWD As String, 科目ID() As String, 利用者ID() As Integer) As Task(Of 学習科目ログ())
        <OperationContract> Function GetCATログForCAL分析ツール(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 利用者ID() As Integer) As CATログ()
        <OperationContract> Function GetCATログForCAL分析ツールAsync(NID As String, NPWD As String, 科目ID As String, Office区分 As String, 利用者ID() As Integer) As Task(Of CATログ())
        ''' <summary>
        ''' The count takes the same parameters as the CALログ listing below, Skip and Take included.
        ''' </summary>
        <OperationContract> Function GetCountCALログForCAL分析ツール(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Integer
        <OperationContract> Function GetCountCALログForCAL分析ツールAsync(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of Integer)
        <OperationContract> Function GetCALログForCAL分析ツール2(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As CALログForCAL分析ツール2()
        <OperationContract> Function GetCALログForCAL分析ツール2Async(NID As String, NPWD As String, 科目ID As String, スクールID() As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CALログForCAL分析ツール2())
        ''' <summary>
        ''' AddCALログ returns a CALログ.
        ''' </summary>
        <OperationContract> Function AddCALログ(NID As String, NPWD As String, CALログ As CALログ) As CALログ
        <OperationContract> Function AddCALログAsync(NID As String, NPWD As String, CALログ As CALログ) As Task(Of CALログ)
        ''' <summary>
        ''' Reads by a 利用者識別子 object rather than a plain ID.
        ''' </summary>
        <OperationContract> Function GetCALログBy利用者識別子(NID As String, NPWD As String, 科目ID As String, 利用者識別子 As 利用者識別子) As CALログ()
        <OperationContract> Function GetCALログBy利用者識別子Async(NID As String, NPWD As String, 科目ID As String, 利用者識別子 As 利用者識別子) As Task(Of CALログ())
        ''' <summary>
        ''' アンケート is read by school, by school and identifiers, or by kind and identifiers. The
        ''' _Last forms return one for a single identifier or an array for several.
        ''' </summary>
        <OperationContract> Function GetアンケートForCATログ分析(NID As String, NPWD As String, スクールID As String) As アンケート()
        <OperationContract> Function GetアンケートForCATログ分析Async(NID As String, NPWD As String, スクールID As String) As Task(Of アンケート())
        <OperationContract> Function GetRangeアンケートForCATログ分析(NID As String, NPWD As String, スクールID As String, 利用者識別子() As 利用者識別子) As アンケート()
        <OperationContract> Function GetRangeアンケートForCATログ分析Async(NID As String, NPWD As String, スクールID As String, 利用者識別子() As 利用者識別子) As Task(Of アンケート())
        <OperationContract> Function GetRangeアンケート(NID As String, NPWD As String, アンケート区分 As String, 利用者識別子() As 利用者識別子) As アンケート()
        <OperationContract> Function GetRangeアンケートAsync(NID As String, NPWD As String, アンケート区分 As String, 利用者識別子() As 利用者識別子) As Task(Of アンケート())
        <OperationContract> Function Getアンケート_Last(NID As String, NPWD As String, 利用者識別子 As 利用者識別子) As アンケート
        <OperationContract> Function Getアンケート_LastAsync(NID As String, NPWD As String, 利用者識別子 As 利用者識別子) As Task(Of アンケート)
        <OperationContract> Function GetRangeアンケート_Last(NID As String, NPWD As String, 利用者識別子() As 利用者識別子) As アンケート()
        <OperationContract> Function GetRangeアンケート_LastAsync(NID As String, NPWD As String, 利用者識別子() As 利用者識別子) As Task(Of アンケート())
        ''' <summary>
        ''' Update and Delete take the whole アンケート; 個人情報同意 below follows the same shape.
        ''' </summary>
        <OperationContract> Sub Updateアンケート(NID As String, NPWD As String, アンケート As アンケート)
        <OperationContract> Function UpdateアンケートAsync(NID As String, NPWD As String, アンケート As アンケート) As Task
        <OperationContract> Sub Deleteアンケート(NID As String, NPWD As String, アンケート As アンケート)
        <OperationContract> Function DeleteアンケートAsync(NID As String, NPWD As String, アンケート As アンケート) As Task
        <OperationContract> Sub Update個人情報同意(NID As String, NPWD As String, 個人情報同意 As 個人情報同意)
        <OperationContract> Function Update個人情報同意Async(NID As String, NPWD As String, 個人情報同意 As 個人情報同意) As Task
        <OperationContract> Sub Delete個人情報同意(NID As String, NPWD As String, 個人情報同意 As 個人情報同意)
        <OperationContract> Function Delete個人情報同意Async(NID As String, NPWD As String, 個人情報同意 As 個人情報同意) As Task
        ''' <summary>
        ''' Takes only the credentials and returns nothing.
        ''' </summary>
        <OperationContract> Sub SendRegularMailSupport(NID As String, NPWD As String)
        <OperationContract> Function SendRegularMailSupportAsync(NID As String, NPWD As String) As Task
        ''' <summary>
        ''' Takes a Date and course IDs and returns one RegularMailSupportData.
        ''' </summary>
        <OperationContract> Function GetRegularMailSupport(NID As String, NPWD As String, UnivarsalTime As Date, CourseID() As Integer) As RegularMailSupportData
        <OperationContract> Function GetRegularMailSupportAsync(NID As String, NPWD As String, UnivarsalTime As Date, CourseID() As Integer) As Task(Of RegularMailSupportData)
        ''' <summary>
        ''' Deletes by an array of Integer IDs.
        ''' </summary>
        <OperationContract> Sub Deleteスキルチェックアンケート(NID As String, NPWD As String, スキルチェックアンケートID() As Integer)
        <OperationContract> Function DeleteスキルチェックアンケートAsync(NID As String, NPWD As String, スキルチェックアンケートID() As Integer) As Task
        ''' <summary>
        ''' アクセス reads take a status array for one school (a String) or for all schools. The
        ''' SkipTake forms add Skip and Take, and the Count forms return an Integer.
        ''' </summary>
        <OperationContract> Function GetアクセスByStatus(NID As String, NPWD As String, SchoolID As String, Status() As String) As アクセス()
        <OperationContract> Function GetアクセスByStatusAsync(NID As String, NPWD As String, SchoolID As String, Status() As String) As Task(Of アクセス())
        <OperationContract> Function GetアクセスByStatusSkipTake(NID As String, NPWD As String, SchoolID As String, Status() As String, Skip As Integer, Take As Integer) As アクセス()
        <OperationContract> Function GetアクセスByStatusSkipTakeAsync(NID As String, NPWD As String, SchoolID As String, Status() As String, Skip As Integer, Take As Integer) As Task(Of アクセス())
        <OperationContract> Function GetアクセスAllByStatusSkipTake(NID As String, NPWD As String, Status() As String, Skip As Integer, Take As Integer) As アクセス()
        <OperationContract> Function GetアクセスAllByStatusSkipTakeAsync(NID As String, NPWD As String, Status() As String, Skip As Integer, Take As Integer) As Task(Of アクセス())
        <OperationContract> Function GetアクセスByStatusCount(NID As String, NPWD As String, SchoolID As String, Status() As String) As Integer
        <OperationContract> Function GetアクセスByStatusCountAsync(NID As String, NPWD As String, SchoolID As String, Status() As String) As Task(Of Integer)
        <OperationContract> Function GetアクセスAllByStatusCount(NID As String, NPWD As String, Status() As String) As Integer
        <OperationContract> Function GetアクセスAllByStatusCountAsync(NID As String, NPWD As String, Status() As String) As Task(Of Integer)
        ''' <summary>
        ''' The 期間指定 forms take an array of school IDs instead of one, plus nullable start and end
        ''' dates.
        ''' </summary>
        <OperationContract> Function GetアクセスByStatus期間指定(NID As String, NPWD As String, SchoolsID() As String, Status() As String, startDate As Date?, endDate As Date?) As アクセス()
        <OperationContract> Function GetアクセスByStatus期間指定Async(NID As String, NPWD As String, SchoolsID() As String, Status() As String, startDate As Date?, endDate As Date?) As Task(Of アクセス())
        <OperationContract> Function GetアクセスAllByStatus期間指定(NID As String, NPWD As String, Status() As String, startDate As Date?, endDate As Date?) As アクセス()
        <OperationContract> Function GetアクセスAllByStatus期間指定Async(NID As String, NPWD As String, Status() As String, startDate As Date?, endDate As Date?) As Task(Of アクセス())
        <OperationContract> Function GetアクセスByStatusSkipTake期間指定(NID As String, NPWD As String, SchoolsID() As String, Status() As String, Skip As Integer, Take As Integer, startDate As Date?, endDate As Date?) As アクセス()
        <OperationContract> Function GetアクセスByStatusSkipTake期間指定Async(NID As String, NPWD As String, SchoolsID() As String, Status() As String, Skip As Integer, Take As Integer, startDate As Date?, endDate As Date?) As Task(Of アクセス())
        <OperationContract> Function GetアクセスAllByStatusSkipTake期間指定(NID As String, NPWD As String, Status() As String, Skip As Integer, Take As Integer, startDate As Date?, endDate As Date?) As アクセス()
        <OperationContract> Function GetアクセスAllByStatusSkipTake期間指定Async(NID As String, NPWD As String, Status() As String, Skip As Integer, Take As Integer, startDate As Date?, endDate As Date?) As Task(Of アクセス())
        ''' <summary>
        ''' Count forms with a period take the same filters as the listing forms, minus Skip and
        ''' Take.
        ''' </summary>
        <OperationContract> Function GetアクセスByStatusCount期間指定(NID As String, NPWD As String, SchoolsID() As String, Status() As String, startDate As Date?, endDate As Date?) As Integer
        <OperationContract> Function GetアクセスByStatusCount期間指定Async(NID As String, NPWD As String, SchoolsID() As String, Status() As String, startDate As Date?, endDate As Date?) As Task(Of Integer)
        <OperationContract> Function GetアクセスAllByStatusCount期間指定(NID As String, NPWD As String, Status() As String, startDate As Date?, endDate As Date?) As Integer
        <OperationContract> Function GetアクセスAllByStatusCount期間指定Async(NID As String, NPWD As String, Status() As String, startDate As Date?, endDate As Date?) As Task(Of Integer)
        ''' <summary>
        ''' Deletes by school ID.
        ''' </summary>
        <OperationContract> Sub DeleteアクセスBySchoolID(NID As String, NPWD As String, SchoolID As String)
        <OperationContract> Function DeleteアクセスBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task
        ''' <summary>
        ''' Takes an interval in hours as an Integer and returns a String.
        ''' </summary>
        <OperationContract> Function AutoCleanupアクセス(NID As String, NPWD As String, IntervalHours As Integer) As String
        <OperationContract> Function AutoCleanupアクセスAsync(NID As String, NPWD As String, IntervalHours As Integer) As Task(Of String)
        ''' <summary>
        ''' Groups are read by school ID.
        ''' </summary>
        <OperationContract> Function Getグループ(NID As String, NPWD As String, スクールID As String) As グループ()
        <OperationContract> Function GetグループAsync(NID As String, NPWD As String, スクールID As String) As Task(Of グループ())
        ''' <summary>
        ''' Synchronous partner of GetグループBy管理者IDAsync, which opens the interface.
        ''' </summary>
        <OperationContract> Function GetグループBy管理者ID(NID As String, NPWD As String, 管理者ID As Integer) As グループ()
    End Interface

End Namespace
