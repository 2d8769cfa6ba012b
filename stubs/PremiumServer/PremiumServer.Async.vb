' The Task forms of the premium server's operations (see PremiumServer.vb): each runs the synchronous one.
Partial Public Class PremiumService

    ''' <summary>
    ''' Each method calls its synchronous counterpart with the same arguments and wraps the result
    ''' in Task.FromResult; operations that return nothing wrap a placeholder 0 instead. That
    ''' counterpart is the premium server operation of the same name without the Async suffix. So
    ''' the work runs on the caller's thread before any task exists, and the returned task is
    ''' already complete when the caller gets it. An exception from the synchronous call leaves the
    ''' method directly rather than being stored in a faulted task. A caller that awaits therefore
    ''' meets the exception at the call itself, not at the await.
    ''' </summary>
    Public Function AddAdministratorReturnAsync(NID As String, NPWD As String, Administrator As 管理者) As Task(Of 管理者) Implements IServiceCalled.AddAdministratorReturnAsync
        Return Task.FromResult(AddAdministratorReturn(NID, NPWD, Administrator))
    End Function
    Public Function AddAdministratorsReturnAsync(NID As String, NPWD As String, Administrators() As 管理者) As Task(Of 管理者()) Implements IServiceCalled.AddAdministratorsReturnAsync
        Return Task.FromResult(AddAdministratorsReturn(NID, NPWD, Administrators))
    End Function
    Public Function AddCourseAdministratorReturnAsync(NID As String, NPWD As String, CourseAdministrator As コース管理者) As Task(Of コース管理者) Implements IServiceCalled.AddCourseAdministratorReturnAsync
        Return Task.FromResult(AddCourseAdministratorReturn(NID, NPWD, CourseAdministrator))
    End Function
    Public Function AddCourseAdministratorsAsync(NID As String, NPWD As String, CourseAdministrators() As コース管理者) As Task Implements IServiceCalled.AddCourseAdministratorsAsync
        AddCourseAdministrators(NID, NPWD, CourseAdministrators)
        Return Task.FromResult(0)
    End Function
    Public Function AddCourseAdministratorsReturnAsync(NID As String, NPWD As String, CourseAdministrators() As コース管理者) As Task(Of コース管理者()) Implements IServiceCalled.AddCourseAdministratorsReturnAsync
        Return Task.FromResult(AddCourseAdministratorsReturn(NID, NPWD, CourseAdministrators))
    End Function
    Public Function AddCourseReturnAsync(NID As String, NPWD As String, Course As コース) As Task(Of コース) Implements IServiceCalled.AddCourseReturnAsync
        Return Task.FromResult(AddCourseReturn(NID, NPWD, Course))
    End Function
    Public Function AddRangeSubjectAsync(NID As String, NPWD As String, Subjects() As 科目) As Task(Of 科目()) Implements IServiceCalled.AddRangeSubjectAsync
        Return Task.FromResult(AddRangeSubject(NID, NPWD, Subjects))
    End Function
    Public Function AddRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスクc() As 学習計画タスク) As Task(Of 学習計画タスク()) Implements IServiceCalled.AddRange学習計画タスクAsync
        Return Task.FromResult(AddRange学習計画タスク(NID, NPWD, 学習計画タスクc))
    End Function
    Public Function AddSchoolAsync(NID As String, NPWD As String, School As スクール) As Task(Of スクール) Implements IServiceCalled.AddSchoolAsync
        Return Task.FromResult(AddSchool(NID, NPWD, School))
    End Function
    Public Function AddSubjectTemplateAsync(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート) As Task Implements IServiceCalled.AddSubjectTemplateAsync
        AddSubjectTemplate(NID, NPWD, SubjectTemplate)
        Return Task.FromResult(0)
    End Function
    Public Function AddUsersReturnAsync(NID As String, NPWD As String, Users() As 利用者) As Task(Of 利用者()) Implements IServiceCalled.AddUsersReturnAsync
        Return Task.FromResult(AddUsersReturn(NID, NPWD, Users))
    End Function
    Public Function Add学習計画Async(NID As String, NPWD As String, 学習計画 As 学習計画) As Task(Of 学習計画) Implements IServiceCalled.Add学習計画Async
        Return Task.FromResult(Add学習計画(NID, NPWD, 学習計画))
    End Function
    Public Function DeleteCourseAdministratorsAsync(NID As String, NPWD As String, CourseAdministratorID() As Integer) As Task Implements IServiceCalled.DeleteCourseAdministratorsAsync
        DeleteCourseAdministrators(NID, NPWD, CourseAdministratorID)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteSubjectTemplatesAsync(NID As String, NPWD As String, SubjectTemplateID() As String) As Task Implements IServiceCalled.DeleteSubjectTemplatesAsync
        DeleteSubjectTemplates(NID, NPWD, SubjectTemplateID)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteSubjectsAsync(NID As String, NPWD As String, SubjectID() As String) As Task Implements IServiceCalled.DeleteSubjectsAsync
        DeleteSubjects(NID, NPWD, SubjectID)
        Return Task.FromResult(0)
    End Function
    Public Function GetAdminIDByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, LoginID As String) As Task(Of Integer?) Implements IServiceCalled.GetAdminIDByLoginIDAsync
        Return Task.FromResult(GetAdminIDByLoginID(NID, NPWD, SchoolID, LoginID))
    End Function
    Public Function GetAdministratorByAdminIDAsync(NID As String, NPWD As String, AdministratorID As Integer) As Task(Of 管理者) Implements IServiceCalled.GetAdministratorByAdminIDAsync
        Return Task.FromResult(GetAdministratorByAdminID(NID, NPWD, AdministratorID))
    End Function
    Public Function GetCATログForCATログ分析ByスクールID_期間指定Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForCATログ分析ByスクールID_期間指定Async
        Return Task.FromResult(GetCATログForCATログ分析ByスクールID_期間指定(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCATログForCATログ分析By集計単位_期間指定Async(NID As String, NPWD As String, 科目ID As String, スクールID As String, 集計単位1 As String, 集計単位2 As String, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForCATログ分析By集計単位_期間指定Async
        Return Task.FromResult(GetCATログForCATログ分析By集計単位_期間指定(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCATログForCATログ分析_期間指定Async(NID As String, NPWD As String, 科目ID As String, コースID() As Integer, 開始日 As Date, 終了日 As Date, Skip As Integer, Take As Integer) As Task(Of CATログ()) Implements IServiceCalled.GetCATログForCATログ分析_期間指定Async
        Return Task.FromResult(GetCATログForCATログ分析_期間指定(NID, NPWD, 科目ID, コースID, 開始日, 終了日, Skip, Take))
    End Function
    Public Function GetCourseAdministratorsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of コース管理者()) Implements IServiceCalled.GetCourseAdministratorsBySchoolIDAsync
        Return Task.FromResult(GetCourseAdministratorsBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function GetCoursesBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of コース()) Implements IServiceCalled.GetCoursesBySchoolIDAsync
        Return Task.FromResult(GetCoursesBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function GetMaxSchoolIDAsync(NID As String, NPWD As String) As Task(Of Integer) Implements IServiceCalled.GetMaxSchoolIDAsync
        Return Task.FromResult(GetMaxSchoolID(NID, NPWD))
    End Function
    Public Function GetRangeアンケートForCATログ分析2Async(NID As String, NPWD As String, 利用者識別子() As 利用者識別子) As Task(Of アンケート()) Implements IServiceCalled.GetRangeアンケートForCATログ分析2Async
        Return Task.FromResult(GetRangeアンケートForCATログ分析2(NID, NPWD, 利用者識別子))
    End Function
    Public Function GetSchoolAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of スクール) Implements IServiceCalled.GetSchoolAsync
        Return Task.FromResult(GetSchool(NID, NPWD, SchoolID))
    End Function
    Public Function GetSchoolsAsync(NID As String, NPWD As String) As Task(Of スクール()) Implements IServiceCalled.GetSchoolsAsync
        Return Task.FromResult(GetSchools(NID, NPWD))
    End Function
    Public Function GetSubjectTemplatesAsync(NID As String, NPWD As String) As Task(Of 科目テンプレート()) Implements IServiceCalled.GetSubjectTemplatesAsync
        Return Task.FromResult(GetSubjectTemplates(NID, NPWD))
    End Function
    Public Function GetSubjectsAsync(NID As String, NPWD As String) As Task(Of 科目()) Implements IServiceCalled.GetSubjectsAsync
        Return Task.FromResult(GetSubjects(NID, NPWD))
    End Function
    Public Function GetUserByUserIDAsync(NID As String, NPWD As String, UserID As Integer) As Task(Of 利用者) Implements IServiceCalled.GetUserByUserIDAsync
        Return Task.FromResult(GetUserByUserID(NID, NPWD, UserID))
    End Function
    Public Function GetUserIDByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, UserLoginID As String) As Task(Of Integer?) Implements IServiceCalled.GetUserIDByLoginIDAsync
        Return Task.FromResult(GetUserIDByLoginID(NID, NPWD, SchoolID, UserLoginID))
    End Function
    Public Function GetUserLoginIDBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of String()) Implements IServiceCalled.GetUserLoginIDBySchoolIDAsync
        Return Task.FromResult(GetUserLoginIDBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function GetUsersByCourseIDAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of 利用者()) Implements IServiceCalled.GetUsersByCourseIDAsync
        Return Task.FromResult(GetUsersByCourseID(NID, NPWD, CourseID))
    End Function
    Public Function GetUsersByLoginIDAsync(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As Task(Of 利用者()) Implements IServiceCalled.GetUsersByLoginIDAsync
        Return Task.FromResult(GetUsersByLoginID(NID, NPWD, SchoolID, UserLoginID))
    End Function
    Public Function GetUsersBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 利用者()) Implements IServiceCalled.GetUsersBySchoolIDAsync
        Return Task.FromResult(GetUsersBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function Setポイントサマリー2Async(NID As String, NPWD As String, 利用者 As 利用者, 科目ID As String, 習熟度A As Integer, 習熟度B As Integer, クリア As Integer) As Task(Of ポイントサマリー()) Implements IServiceCalled.Setポイントサマリー2Async
        Return Task.FromResult(Setポイントサマリー2(NID, NPWD, 利用者, 科目ID, 習熟度A, 習熟度B, クリア))
    End Function
    Public Function UpdateAdministratorAsync(NID As String, NPWD As String, Administrator As 管理者) As Task Implements IServiceCalled.UpdateAdministratorAsync
        UpdateAdministrator(NID, NPWD, Administrator)
        Return Task.FromResult(0)
    End Function
    Public Function UpdateAdministratorsAsync(NID As String, NPWD As String, Administrators() As 管理者) As Task Implements IServiceCalled.UpdateAdministratorsAsync
        UpdateAdministrators(NID, NPWD, Administrators)
        Return Task.FromResult(0)
    End Function
    Public Function UpdateSchoolAsync(NID As String, NPWD As String, School As スクール) As Task Implements IServiceCalled.UpdateSchoolAsync
        UpdateSchool(NID, NPWD, School)
        Return Task.FromResult(0)
    End Function
    Public Function UpdateSubjectTemplateAsync(NID As String, NPWD As String, SubjectTemplate As 科目テンプレート) As Task Implements IServiceCalled.UpdateSubjectTemplateAsync
        UpdateSubjectTemplate(NID, NPWD, SubjectTemplate)
        Return Task.FromResult(0)
    End Function
    Public Function UpdateUsersAsync(NID As String, NPWD As String, Users() As 利用者) As Task Implements IServiceCalled.UpdateUsersAsync
        UpdateUsers(NID, NPWD, Users)
        Return Task.FromResult(0)
    End Function
    Public Function アクセスログアウトAsync(NID As String, NPWD As String, AccessID As Integer) As Task(Of アクセス) Implements IServiceCalled.アクセスログアウトAsync
        Return Task.FromResult(アクセスログアウト(NID, NPWD, AccessID))
    End Function
    Public Function AddダイレクトリンクログAsync(NID As String, NPWD As String, ダイレクトリンクログ As ダイレクトリンクログ) As Task(Of ダイレクトリンクログ) Implements IServiceCalled.AddダイレクトリンクログAsync
        Return Task.FromResult(Addダイレクトリンクログ(NID, NPWD, ダイレクトリンクログ))
    End Function
    Public Function GetレジストリAsync(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As Task(Of レジストリ) Implements IServiceCalled.GetレジストリAsync
        Return Task.FromResult(Getレジストリ(NID, NPWD, サブキー区分, レジストリ名))
    End Function
    Public Function AddレジストリAsync(NID As String, NPWD As String, レジストリ As レジストリ) As Task(Of レジストリ) Implements IServiceCalled.AddレジストリAsync
        Return Task.FromResult(Addレジストリ(NID, NPWD, レジストリ))
    End Function
    Public Function UpdateレジストリAsync(NID As String, NPWD As String, レジストリ As レジストリ) As Task Implements IServiceCalled.UpdateレジストリAsync
        Updateレジストリ(NID, NPWD, レジストリ)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteレジストリAsync(NID As String, NPWD As String, サブキー区分 As String, レジストリ名 As String) As Task(Of レジストリ) Implements IServiceCalled.DeleteレジストリAsync
        Return Task.FromResult(Deleteレジストリ(NID, NPWD, サブキー区分, レジストリ名))
    End Function
    Public Function GetErrorLogsAsync(NID As String, NPWD As String) As Task(Of ErrorLogData()) Implements IServiceCalled.GetErrorLogsAsync
        Return Task.FromResult(GetErrorLogs(NID, NPWD))
    End Function
    Public Function DeleteErrorLogsAsync(NID As String, NPWD As String, RowKeys() As String) As Task Implements IServiceCalled.DeleteErrorLogsAsync
        DeleteErrorLogs(NID, NPWD, RowKeys)
        Return Task.FromResult(0)
    End Function
    Public Function AddErrorLogAsync(NID As String, NPWD As String, ErrorLogData As ErrorLogData) As Task Implements IServiceCalled.AddErrorLogAsync
        AddErrorLog(NID, NPWD, ErrorLogData)
        Return Task.FromResult(0)
    End Function
    Public Function GetCouponsByIDAsync(NID As String, NPWD As String, クーポンID() As String) As Task(Of CouponData()) Implements IServiceCalled.GetCouponsByIDAsync
        Return Task.FromResult(GetCouponsByID(NID, NPWD, クーポンID))
    End Function
    Public Function UpdateCouponAsync(NID As String, NPWD As String, Coupons() As CouponData) As Task Implements IServiceCalled.UpdateCouponAsync
        UpdateCoupon(NID, NPWD, Coupons)
        Return Task.FromResult(0)
    End Function
    Public Function GetLatestLoginLogsAsync(NID As String, NPWD As String) As Task(Of LoginLogData()) Implements IServiceCalled.GetLatestLoginLogsAsync
        Return Task.FromResult(GetLatestLoginLogs(NID, NPWD))
    End Function
    Public Function GetLoginLogsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of LoginLogData()) Implements IServiceCalled.GetLoginLogsBySchoolIDAsync
        Return Task.FromResult(GetLoginLogsBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function GetNPWDForEncIDAsync(NID As String, NPWD As String) As Task(Of Integer) Implements IServiceCalled.GetNPWDForEncIDAsync
        Return Task.FromResult(GetNPWDForEncID(NID, NPWD))
    End Function
    Public Function GetNPWDForEncAsync(NID As String, NPWD As String) As Task(Of String) Implements IServiceCalled.GetNPWDForEncAsync
        Return Task.FromResult(GetNPWDForEnc(NID, NPWD))
    End Function
    Public Function SendMailWithDotNetAsync(NID As String, NPWD As String, Mail As InfomationOfMail, Option1 As Boolean, Option2 As Boolean, Option3 As String) As Task Implements IServiceCalled.SendMailWithDotNetAsync
        SendMailWithDotNet(NID, NPWD, Mail, Option1, Option2, Option3)
        Return Task.FromResult(0)
    End Function
    Public Function AddスキルチェックアンケートAsync(NID As String, NPWD As String, スキルチェックアンケート As スキルチェックアンケート) As Task(Of スキルチェックアンケート) Implements IServiceCalled.AddスキルチェックアンケートAsync
        Return Task.FromResult(Addスキルチェックアンケート(NID, NPWD, スキルチェックアンケート))
    End Function
    Public Function GetスキルチェックアンケートAsync(NID As String, NPWD As String) As Task(Of スキルチェックアンケート()) Implements IServiceCalled.GetスキルチェックアンケートAsync
        Return Task.FromResult(Getスキルチェックアンケート(NID, NPWD))
    End Function
    Public Function Set習熟度Async(NID As String, NPWD As String, 習熟度 As 習熟度) As Task Implements IServiceCalled.Set習熟度Async
        Set習熟度(NID, NPWD, 習熟度)
        Return Task.FromResult(0)
    End Function
    Public Function SetRange習熟度Async(NID As String, NPWD As String, 習熟度c() As 習熟度) As Task Implements IServiceCalled.SetRange習熟度Async
        SetRange習熟度(NID, NPWD, 習熟度c)
        Return Task.FromResult(0)
    End Function
    Public Function Delete習熟度Async(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task Implements IServiceCalled.Delete習熟度Async
        Delete習熟度(NID, NPWD, 利用者ID, 科目ID)
        Return Task.FromResult(0)
    End Function
    Public Function AddクリアAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID As String) As Task(Of クリア) Implements IServiceCalled.AddクリアAsync
        Return Task.FromResult(Addクリア(NID, NPWD, 利用者ID, 科目ID))
    End Function
    Public Function AddボーナスAsync(NID As String, NPWD As String, ボーナス As ボーナス) As Task(Of ボーナス) Implements IServiceCalled.AddボーナスAsync
        Return Task.FromResult(Addボーナス(NID, NPWD, ボーナス))
    End Function
End Class
