Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The premium service operations that ps管理ツール (the administration tool) and its dialogs call,
    ''' declared as in IService.vb (stubs/PremiumServer/PremiumServer.Admin.vb hosts them).
    ''' </summary>
    Partial Public Interface IServiceCalled
        ''' <summary>
        ''' Every operation in this contract takes NID and NPWD as its first two parameters, so they
        ''' travel as ordinary message data on each call rather than being set once for the channel.
        ''' A Sub marked OperationContract without IsOneWay is still request-reply, so DeleteUsers
        ''' returns only after the service replies, and a service fault reaches the caller as an
        ''' exception.
        ''' </summary>
        <OperationContract> Sub DeleteUsers(NID As String, NPWD As String, UserID() As Integer)
        ''' <summary>
        ''' WCF pairs a Task-returning method named as an existing operation plus Async with that
        ''' operation, so DeleteUsers and DeleteUsersAsync share one action on the wire and the
        ''' service implements it once. Every pair below follows this rule, and renaming only one
        ''' side of a pair breaks the match. Awaiting the Task rethrows the same faults the
        ''' synchronous form raises.
        ''' </summary>
        <OperationContract> Function DeleteUsersAsync(NID As String, NPWD As String, UserID() As Integer) As Task
        ''' <summary>
        ''' The コース argument is serialized and sent by value, so changes the service makes to its
        ''' copy are not seen by the caller, and this Sub returns nothing to read back.
        ''' </summary>
        <OperationContract> Sub UpdateCourse(NID As String, NPWD As String, Course As コース)
        <OperationContract> Function UpdateCourseAsync(NID As String, NPWD As String, Course As コース) As Task
        ''' <summary>
        ''' 科目ID is an array parameter with no length rule in the contract. Passing Nothing sends a
        ''' nil element while an empty array sends an empty one, so the service can tell the two
        ''' apart and the caller should choose between them deliberately.
        ''' </summary>
        <OperationContract> Function GetRangeポイントサマリーByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As ポイントサマリー()
        <OperationContract> Function GetRangeポイントサマリーByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of ポイントサマリー())
        <OperationContract> Function Get学習科目ログByコースID(NID As String, NPWD As String, コースID As Integer) As 学習科目ログ()
        <OperationContract> Function Get学習科目ログByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習科目ログ())
        ''' <summary>
        ''' Unlike the Sub-style updates, this operation returns a 学習科目ログ. Data contracts cross the
        ''' wire by value, so any values the service sets on its copy reach the caller only through
        ''' this returned object.
        ''' </summary>
        <OperationContract> Function Set学習科目ログ2Return(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ) As 学習科目ログ
        <OperationContract> Function Set学習科目ログ2ReturnAsync(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ) As Task(Of 学習科目ログ)
        ''' <summary>
        ''' Delete学習科目ログ takes an array of 利用者ID, whereas Deleteクリア and Deleteボーナス below take a
        ''' single 利用者ID together with an array of 科目ID.
        ''' </summary>
        <OperationContract> Sub Delete学習科目ログ(NID As String, NPWD As String, 利用者ID() As Integer)
        <OperationContract> Function Delete学習科目ログAsync(NID As String, NPWD As String, 利用者ID() As Integer) As Task
        <OperationContract> Function GetクリアByコースID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As クリア()
        <OperationContract> Function GetクリアByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of クリア())
        <OperationContract> Sub Deleteクリア(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String)
        <OperationContract> Function DeleteクリアAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task
        ''' <summary>
        ''' Deleteボーナス has exactly the same parameter list as Deleteクリア, so calling the wrong one
        ''' compiles without complaint, and only the operation name selects which one runs.
        ''' </summary>
        <OperationContract> Sub Deleteボーナス(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String)
        <OperationContract> Function DeleteボーナスAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task
        <OperationContract> Function Get学習計画ByコースID(NID As String, NPWD As String, コースID As Integer) As 学習計画()
        <OperationContract> Function Get学習計画ByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習計画())
        <OperationContract> Sub Update学習計画(NID As String, NPWD As String, 学習計画 As 学習計画)
        <OperationContract> Function Update学習計画Async(NID As String, NPWD As String, 学習計画 As 学習計画) As Task
        <OperationContract> Sub DeleteRange学習計画(NID As String, NPWD As String, 学習計画cID() As Integer)
        <OperationContract> Function DeleteRange学習計画Async(NID As String, NPWD As String, 学習計画cID() As Integer) As Task
        ''' <summary>
        ''' GetRange学習計画タスク is keyed by the same Integer 学習計画cID array that DeleteRange学習計画 takes,
        ''' so a caller can pass one array of IDs to both.
        ''' </summary>
        <OperationContract> Function GetRange学習計画タスク(NID As String, NPWD As String, 学習計画cID() As Integer) As 学習計画タスク()
        <OperationContract> Function GetRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画cID() As Integer) As Task(Of 学習計画タスク())
        <OperationContract> Function Getスケジュール(NID As String, NPWD As String, コースID As Integer) As スケジュール()
        <OperationContract> Function GetスケジュールAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of スケジュール())
        ''' <summary>
        ''' Addスケジュール returns a スケジュール while Updateスケジュール is a Sub. A caller that needs values the
        ''' service fills in on add must use the returned object, not the one it passed.
        ''' </summary>
        <OperationContract> Function Addスケジュール(NID As String, NPWD As String, スケジュール As スケジュール) As スケジュール
        <OperationContract> Function AddスケジュールAsync(NID As String, NPWD As String, スケジュール As スケジュール) As Task(Of スケジュール)
        <OperationContract> Sub Updateスケジュール(NID As String, NPWD As String, スケジュール As スケジュール)
        <OperationContract> Function UpdateスケジュールAsync(NID As String, NPWD As String, スケジュール As スケジュール) As Task
        <OperationContract> Sub DeleteRangeスケジュール(NID As String, NPWD As String, スケジュールID() As Integer)
        <OperationContract> Function DeleteRangeスケジュールAsync(NID As String, NPWD As String, スケジュールID() As Integer) As Task
        ''' <summary>
        ''' The custom-subject operations are keyed by a String SchoolID, while the course-scoped
        ''' operations above are keyed by an Integer コースID.
        ''' </summary>
        <OperationContract> Function GetCustomSubjectsBySchoolID(NID As String, NPWD As String, SchoolID As String) As カスタム科目()
        <OperationContract> Function GetCustomSubjectsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of カスタム科目())
        <OperationContract> Function AddCustomSubject(NID As String, NPWD As String, Subject As カスタム科目) As カスタム科目
        <OperationContract> Function AddCustomSubjectAsync(NID As String, NPWD As String, Subject As カスタム科目) As Task(Of カスタム科目)
        <OperationContract> Sub UpdateCustomSubject(NID As String, NPWD As String, Subject As カスタム科目)
        <OperationContract> Function UpdateCustomSubjectAsync(NID As String, NPWD As String, Subject As カスタム科目) As Task
        <OperationContract> Sub DeleteCustomSubjects(NID As String, NPWD As String, SubjectID() As Integer)
        <OperationContract> Function DeleteCustomSubjectsAsync(NID As String, NPWD As String, SubjectID() As Integer) As Task
        <OperationContract> Function Get試験ログByコースID(NID As String, NPWD As String, コースID As Integer) As 試験ログ()
        <OperationContract> Function Get試験ログByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 試験ログ())
        <OperationContract> Function GetCATログByコースID_科目ID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As CATログ()
        <OperationContract> Function GetCATログByコースID_科目IDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of CATログ())
        <OperationContract> Function Get学習計画テンプレート(NID As String, NPWD As String, コースID As Integer) As 学習計画テンプレート()
        <OperationContract> Function Get学習計画テンプレートAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習計画テンプレート())
        <OperationContract> Function Add学習計画テンプレート(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) As 学習計画テンプレート
        <OperationContract> Function Add学習計画テンプレートAsync(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) As Task(Of 学習計画テンプレート)
        <OperationContract> Sub Update学習計画テンプレート(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート)
        <OperationContract> Function Update学習計画テンプレートAsync(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) As Task
        <OperationContract> Sub DeleteRange学習計画テンプレート(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer)
        <OperationContract> Function DeleteRange学習計画テンプレートAsync(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As Task
        <OperationContract> Function GetRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As 学習計画タスクテンプレート()
        <OperationContract> Function GetRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As Task(Of 学習計画タスクテンプレート())
        ''' <summary>
        ''' AddRange学習計画タスクテンプレート sends the whole array in one message and returns an array of
        ''' 学習計画タスクテンプレート. As with the single Add operations, the returned objects are the only way
        ''' service-side values come back to the caller.
        ''' </summary>
        <OperationContract> Function AddRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレートc() As 学習計画タスクテンプレート) As 学習計画タスクテンプレート()
        <OperationContract> Function AddRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレートc() As 学習計画タスクテンプレート) As Task(Of 学習計画タスクテンプレート())
        <OperationContract> Sub DeleteRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画タスクテンプレートcID() As Integer)
        <OperationContract> Function DeleteRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレートcID() As Integer) As Task
    End Interface

End Namespace
