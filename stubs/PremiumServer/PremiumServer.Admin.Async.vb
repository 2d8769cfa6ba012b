' The Task forms of the administration tool's operations (PremiumServer.Admin.vb): each runs the synchronous one.
Partial Public Class PremiumService

    ''' <summary>
    ''' Each method calls its synchronous counterpart in PremiumServer.Admin.vb with the same
    ''' arguments and wraps the result in Task.FromResult; operations that return nothing wrap a
    ''' placeholder 0 instead. So the work runs on the caller's thread before any task exists, and
    ''' the returned task is already complete when the caller gets it. An exception from the
    ''' synchronous call leaves the method directly rather than being stored in a faulted task. A
    ''' caller that awaits therefore meets the exception at the call itself, not at the await.
    ''' </summary>
    Public Function DeleteUsersAsync(NID As String, NPWD As String, UserID() As Integer) As Task Implements IServiceCalled.DeleteUsersAsync
        DeleteUsers(NID, NPWD, UserID)
        Return Task.FromResult(0)
    End Function
    Public Function UpdateCourseAsync(NID As String, NPWD As String, Course As コース) As Task Implements IServiceCalled.UpdateCourseAsync
        UpdateCourse(NID, NPWD, Course)
        Return Task.FromResult(0)
    End Function
    Public Function GetRangeポイントサマリーByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of ポイントサマリー()) Implements IServiceCalled.GetRangeポイントサマリーByコースIDAsync
        Return Task.FromResult(GetRangeポイントサマリーByコースID(NID, NPWD, コースID, 科目ID))
    End Function
    Public Function Get学習科目ログByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習科目ログ()) Implements IServiceCalled.Get学習科目ログByコースIDAsync
        Return Task.FromResult(Get学習科目ログByコースID(NID, NPWD, コースID))
    End Function
    Public Function Set学習科目ログ2ReturnAsync(NID As String, NPWD As String, 学習科目ログ As 学習科目ログ) As Task(Of 学習科目ログ) Implements IServiceCalled.Set学習科目ログ2ReturnAsync
        Return Task.FromResult(Set学習科目ログ2Return(NID, NPWD, 学習科目ログ))
    End Function
    Public Function Delete学習科目ログAsync(NID As String, NPWD As String, 利用者ID() As Integer) As Task Implements IServiceCalled.Delete学習科目ログAsync
        Delete学習科目ログ(NID, NPWD, 利用者ID)
        Return Task.FromResult(0)
    End Function
    Public Function GetクリアByコースIDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of クリア()) Implements IServiceCalled.GetクリアByコースIDAsync
        Return Task.FromResult(GetクリアByコースID(NID, NPWD, コースID, 科目ID))
    End Function
    Public Function DeleteクリアAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task Implements IServiceCalled.DeleteクリアAsync
        Deleteクリア(NID, NPWD, 利用者ID, 科目ID)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteボーナスAsync(NID As String, NPWD As String, 利用者ID As Integer, 科目ID() As String) As Task Implements IServiceCalled.DeleteボーナスAsync
        Deleteボーナス(NID, NPWD, 利用者ID, 科目ID)
        Return Task.FromResult(0)
    End Function
    Public Function Get学習計画ByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習計画()) Implements IServiceCalled.Get学習計画ByコースIDAsync
        Return Task.FromResult(Get学習計画ByコースID(NID, NPWD, コースID))
    End Function
    Public Function Update学習計画Async(NID As String, NPWD As String, 学習計画 As 学習計画) As Task Implements IServiceCalled.Update学習計画Async
        Update学習計画(NID, NPWD, 学習計画)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRange学習計画Async(NID As String, NPWD As String, 学習計画cID() As Integer) As Task Implements IServiceCalled.DeleteRange学習計画Async
        DeleteRange学習計画(NID, NPWD, 学習計画cID)
        Return Task.FromResult(0)
    End Function
    Public Function GetRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画cID() As Integer) As Task(Of 学習計画タスク()) Implements IServiceCalled.GetRange学習計画タスクAsync
        Return Task.FromResult(GetRange学習計画タスク(NID, NPWD, 学習計画cID))
    End Function
    Public Function GetスケジュールAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of スケジュール()) Implements IServiceCalled.GetスケジュールAsync
        Return Task.FromResult(Getスケジュール(NID, NPWD, コースID))
    End Function
    Public Function AddスケジュールAsync(NID As String, NPWD As String, スケジュール As スケジュール) As Task(Of スケジュール) Implements IServiceCalled.AddスケジュールAsync
        Return Task.FromResult(Addスケジュール(NID, NPWD, スケジュール))
    End Function
    Public Function UpdateスケジュールAsync(NID As String, NPWD As String, スケジュール As スケジュール) As Task Implements IServiceCalled.UpdateスケジュールAsync
        Updateスケジュール(NID, NPWD, スケジュール)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRangeスケジュールAsync(NID As String, NPWD As String, スケジュールID() As Integer) As Task Implements IServiceCalled.DeleteRangeスケジュールAsync
        DeleteRangeスケジュール(NID, NPWD, スケジュールID)
        Return Task.FromResult(0)
    End Function
    Public Function GetCustomSubjectsBySchoolIDAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of カスタム科目()) Implements IServiceCalled.GetCustomSubjectsBySchoolIDAsync
        Return Task.FromResult(GetCustomSubjectsBySchoolID(NID, NPWD, SchoolID))
    End Function
    Public Function AddCustomSubjectAsync(NID As String, NPWD As String, Subject As カスタム科目) As Task(Of カスタム科目) Implements IServiceCalled.AddCustomSubjectAsync
        Return Task.FromResult(AddCustomSubject(NID, NPWD, Subject))
    End Function
    Public Function UpdateCustomSubjectAsync(NID As String, NPWD As String, Subject As カスタム科目) As Task Implements IServiceCalled.UpdateCustomSubjectAsync
        UpdateCustomSubject(NID, NPWD, Subject)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteCustomSubjectsAsync(NID As String, NPWD As String, SubjectID() As Integer) As Task Implements IServiceCalled.DeleteCustomSubjectsAsync
        DeleteCustomSubjects(NID, NPWD, SubjectID)
        Return Task.FromResult(0)
    End Function
    Public Function Get試験ログByコースIDAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 試験ログ()) Implements IServiceCalled.Get試験ログByコースIDAsync
        Return Task.FromResult(Get試験ログByコースID(NID, NPWD, コースID))
    End Function
    Public Function GetCATログByコースID_科目IDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of CATログ()) Implements IServiceCalled.GetCATログByコースID_科目IDAsync
        Return Task.FromResult(GetCATログByコースID_科目ID(NID, NPWD, コースID, 科目ID))
    End Function
    Public Function Get学習計画テンプレートAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習計画テンプレート()) Implements IServiceCalled.Get学習計画テンプレートAsync
        Return Task.FromResult(Get学習計画テンプレート(NID, NPWD, コースID))
    End Function
    Public Function Add学習計画テンプレートAsync(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) As Task(Of 学習計画テンプレート) Implements IServiceCalled.Add学習計画テンプレートAsync
        Return Task.FromResult(Add学習計画テンプレート(NID, NPWD, 学習計画テンプレート))
    End Function
    Public Function Update学習計画テンプレートAsync(NID As String, NPWD As String, 学習計画テンプレート As 学習計画テンプレート) As Task Implements IServiceCalled.Update学習計画テンプレートAsync
        Update学習計画テンプレート(NID, NPWD, 学習計画テンプレート)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRange学習計画テンプレートAsync(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As Task Implements IServiceCalled.DeleteRange学習計画テンプレートAsync
        DeleteRange学習計画テンプレート(NID, NPWD, 学習計画テンプレートcID)
        Return Task.FromResult(0)
    End Function
    Public Function GetRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As Task(Of 学習計画タスクテンプレート()) Implements IServiceCalled.GetRange学習計画タスクテンプレートAsync
        Return Task.FromResult(GetRange学習計画タスクテンプレート(NID, NPWD, 学習計画テンプレートcID))
    End Function
    Public Function AddRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレートc() As 学習計画タスクテンプレート) As Task(Of 学習計画タスクテンプレート()) Implements IServiceCalled.AddRange学習計画タスクテンプレートAsync
        Return Task.FromResult(AddRange学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレートc))
    End Function
    Public Function DeleteRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画タスクテンプレートcID() As Integer) As Task Implements IServiceCalled.DeleteRange学習計画タスクテンプレートAsync
        DeleteRange学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレートcID)
        Return Task.FromResult(0)
    End Function

End Class
