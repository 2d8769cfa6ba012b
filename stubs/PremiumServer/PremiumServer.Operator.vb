' The premium server's operations for ps運用ツール (the operations tool): its load, the user list by
' condition and page, deletions of administrators and courses, and the registration log (the user,
' course, faculty and year operations it shares with the other tools are in PremiumServer.Admin.vb
' and PremiumServer.Staff.vb). Data as in PremiumServer.vb (one XML file per data contract).
Partial Public Class PremiumService

    ''' <summary>What the tool lists for one school (the ID as a number, as the contract has it).</summary>
    Public Function GetOperatorToolData(NID As String, NPWD As String, SchoolID As Integer) As OperatorToolData Implements IServiceCalled.GetOperatorToolData
        Login(NID, NPWD)
        Dim id = CStr(SchoolID)
        Return New OperatorToolData With {
            .Administrators = Load(Of 管理者)().Where(Function(x) x.スクールID = id).ToArray,
            .CourseAdministrators = GetCourseAdministratorsBySchoolID(NID, NPWD, id),
            .Courses = GetCoursesBySchoolID(NID, NPWD, id),
            .Departments = Load(Of 学部)().Where(Function(x) x.スクールID = id).ToArray,
            .Subjects = Load(Of 科目)().ToArray,
            .UserDepartments = GetUsersBySchoolID(NID, NPWD, id).Select(Function(x) x.学部名).Where(Function(x) x <> "").Distinct.ToArray,
            .Years = Load(Of 年度)().Where(Function(x) x.スクールID = id).ToArray}
    End Function

    ''' <summary>The school's users that match every condition set (login ID and name: part of it), by ID.</summary>
    Private Function 条件に合う利用者(SchoolID As String, c As UserCondition2) As IEnumerable(Of 利用者)
        Return Load(Of 利用者)().Where(Function(x) x.スクールID = SchoolID AndAlso
            (c.コースID Is Nothing OrElse x.コースID.Equals(c.コースID)) AndAlso
            (String.IsNullOrEmpty(c.利用者ログインID) OrElse (x.利用者ログインID & "").Contains(c.利用者ログインID)) AndAlso
            (String.IsNullOrEmpty(c.利用者名) OrElse (x.利用者名 & "").Contains(c.利用者名)) AndAlso
            (String.IsNullOrEmpty(c.学部名) OrElse x.学部名 = c.学部名)).OrderBy(Function(x) x.利用者ID)
    End Function

    ''' <summary>One page (Skip, Take; Take 0 = all) of the users that match.</summary>
    Public Function GetUsersByCondition2(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As 利用者() Implements IServiceCalled.GetUsersByCondition2
        Login(NID, NPWD)
        Dim r = 条件に合う利用者(SchoolID, Condition).Skip(Condition.Skip)
        Return If(Condition.Take > 0, r.Take(Condition.Take), r).ToArray
    End Function

    Public Function GetCountUsers2(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Integer Implements IServiceCalled.GetCountUsers2
        Login(NID, NPWD)
        Return 条件に合う利用者(SchoolID, Condition).Count
    End Function

    ''' <summary>The administrators and their course links.</summary>
    Public Sub DeleteAdministrators(NID As String, NPWD As String, AdministratorID() As Integer) Implements IServiceCalled.DeleteAdministrators
        Login(NID, NPWD)
        Remove(Of 管理者)(AdministratorID.Select(Function(x) CStr(x)), Function(x) CStr(x.管理者ID))
        Remove(Of コース管理者)(AdministratorID.Select(Function(x) CStr(x)), Function(x) CStr(x.管理者ID))
    End Sub

    ''' <summary>The courses and their administrator links; their users stay, without a course.</summary>
    Public Sub DeleteCourses(NID As String, NPWD As String, CourseID() As Integer) Implements IServiceCalled.DeleteCourses
        Login(NID, NPWD)
        Remove(Of コース)(CourseID.Select(Function(x) CStr(x)), Function(x) CStr(x.コースID))
        Remove(Of コース管理者)(CourseID.Select(Function(x) CStr(x)), Function(x) CStr(x.コースID))
        Dim users = Load(Of 利用者)()
        For Each u In users.Where(Function(x) x.コースID.HasValue AndAlso CourseID.Contains(x.コースID.Value))
            u.コースID = Nothing
        Next
        Save(users)
    End Sub

    ''' <summary>The logs of the schools registered from 開始日 to 終了日.</summary>
    Public Function Get利用者管理者登録ログByスクールID(NID As String, NPWD As String, スクールID() As String, 開始日 As Date, 終了日 As Date) As 利用者管理者登録ログ() Implements IServiceCalled.Get利用者管理者登録ログByスクールID
        Login(NID, NPWD)
        Return Load(Of 利用者管理者登録ログ)().Where(Function(x) スクールID.Contains(x.スクールID) AndAlso x.登録日 >= 開始日 AndAlso x.登録日 <= 終了日).ToArray
    End Function

    Public Function Get利用者管理者登録ログ(NID As String, NPWD As String, スクールID As String, 開始日 As Date, 終了日 As Date) As 利用者管理者登録ログ() Implements IServiceCalled.Get利用者管理者登録ログ
        Return Get利用者管理者登録ログByスクールID(NID, NPWD, {スクールID}, 開始日, 終了日)
    End Function

    Public Function AddRange利用者管理者登録ログ(NID As String, NPWD As String, 利用者管理者登録ログ() As 利用者管理者登録ログ) As 利用者管理者登録ログ() Implements IServiceCalled.AddRange利用者管理者登録ログ
        Login(NID, NPWD)
        Return Add(利用者管理者登録ログ, Function(x) x.利用者管理者登録ログID, Sub(x, n) x.利用者管理者登録ログID = n)
    End Function

#Region "Task forms"
    Public Function GetOperatorToolDataAsync(NID As String, NPWD As String, SchoolID As Integer) As Task(Of OperatorToolData) Implements IServiceCalled.GetOperatorToolDataAsync
        Return Task.FromResult(GetOperatorToolData(NID, NPWD, SchoolID))
    End Function
    Public Function GetUsersByCondition2Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Task(Of 利用者()) Implements IServiceCalled.GetUsersByCondition2Async
        Return Task.FromResult(GetUsersByCondition2(NID, NPWD, SchoolID, Condition))
    End Function
    Public Function GetCountUsers2Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Task(Of Integer) Implements IServiceCalled.GetCountUsers2Async
        Return Task.FromResult(GetCountUsers2(NID, NPWD, SchoolID, Condition))
    End Function
    Public Function DeleteAdministratorsAsync(NID As String, NPWD As String, AdministratorID() As Integer) As Task Implements IServiceCalled.DeleteAdministratorsAsync
        DeleteAdministrators(NID, NPWD, AdministratorID)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteCoursesAsync(NID As String, NPWD As String, CourseID() As Integer) As Task Implements IServiceCalled.DeleteCoursesAsync
        DeleteCourses(NID, NPWD, CourseID)
        Return Task.FromResult(0)
    End Function
    Public Function Get利用者管理者登録ログAsync(NID As String, NPWD As String, スクールID As String, 開始日 As Date, 終了日 As Date) As Task(Of 利用者管理者登録ログ()) Implements IServiceCalled.Get利用者管理者登録ログAsync
        Return Task.FromResult(Get利用者管理者登録ログ(NID, NPWD, スクールID, 開始日, 終了日))
    End Function
    Public Function Get利用者管理者登録ログByスクールIDAsync(NID As String, NPWD As String, スクールID() As String, 開始日 As Date, 終了日 As Date) As Task(Of 利用者管理者登録ログ()) Implements IServiceCalled.Get利用者管理者登録ログByスクールIDAsync
        Return Task.FromResult(Get利用者管理者登録ログByスクールID(NID, NPWD, スクールID, 開始日, 終了日))
    End Function
    Public Function AddRange利用者管理者登録ログAsync(NID As String, NPWD As String, 利用者管理者登録ログ() As 利用者管理者登録ログ) As Task(Of 利用者管理者登録ログ()) Implements IServiceCalled.AddRange利用者管理者登録ログAsync
        Return Task.FromResult(AddRange利用者管理者登録ログ(NID, NPWD, 利用者管理者登録ログ))
    End Function
#End Region

End Class
