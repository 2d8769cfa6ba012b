' The premium server's operations for ps学習計画 (the learner's study plan): the learner's plans and their
' tasks, the course's plan templates and schedules. Part of the replacement server described in
' PremiumServer.vb; the data stays in its XML files. Update学習計画, DeleteRange学習計画,
' GetRange学習計画タスク, Get学習計画テンプレート, GetRange学習計画タスクテンプレート and Getスケジュール are
' copies of PremiumServer.Admin.vb's (ps管理ツール uses them too).
Partial Public Class PremiumService

    Public Function Get学習計画(NID As String, NPWD As String, 利用者ID As Integer) As 学習計画() Implements IServiceCalled.Get学習計画
        Login(NID, NPWD)
        Return Load(Of 学習計画)().Where(Function(x) x.利用者ID = 利用者ID).ToArray
    End Function

    Public Sub Update学習計画(NID As String, NPWD As String, 学習計画 As 学習計画) Implements IServiceCalled.Update学習計画
        Login(NID, NPWD)
        Replace({学習計画}, Function(x) CStr(x.学習計画ID))
    End Sub

    ''' <summary>The plans go with their tasks.</summary>
    Public Sub DeleteRange学習計画(NID As String, NPWD As String, 学習計画cID() As Integer) Implements IServiceCalled.DeleteRange学習計画
        Login(NID, NPWD)
        Remove(Of 学習計画)(学習計画cID.Select(Function(x) CStr(x)), Function(x) CStr(x.学習計画ID))
        Dim tasks = Load(Of 学習計画タスク)()
        tasks.RemoveAll(Function(x) x.学習計画ID.HasValue AndAlso 学習計画cID.Contains(x.学習計画ID.Value))
        Save(tasks)
    End Sub

    Public Function GetRange学習計画タスク(NID As String, NPWD As String, 学習計画cID() As Integer) As 学習計画タスク() Implements IServiceCalled.GetRange学習計画タスク
        Login(NID, NPWD)
        Return Load(Of 学習計画タスク)().Where(Function(x) x.学習計画ID.HasValue AndAlso 学習計画cID.Contains(x.学習計画ID.Value)).ToArray
    End Function

    Public Sub UpdateRange学習計画タスク(NID As String, NPWD As String, 学習計画タスク() As 学習計画タスク) Implements IServiceCalled.UpdateRange学習計画タスク
        Login(NID, NPWD)
        Replace(学習計画タスク, Function(x) CStr(x.学習計画タスクID))
    End Sub

    Public Sub DeleteRange学習計画タスク(NID As String, NPWD As String, 学習計画タスクcID() As Integer) Implements IServiceCalled.DeleteRange学習計画タスク
        Login(NID, NPWD)
        Remove(Of 学習計画タスク)(学習計画タスクcID.Select(Function(x) CStr(x)), Function(x) CStr(x.学習計画タスクID))
    End Sub

    Public Function Get学習計画テンプレート(NID As String, NPWD As String, コースID As Integer) As 学習計画テンプレート() Implements IServiceCalled.Get学習計画テンプレート
        Login(NID, NPWD)
        Return Load(Of 学習計画テンプレート)().Where(Function(x) x.コースID.Equals(コースID)).ToArray
    End Function

    Public Function GetRange学習計画タスクテンプレート(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As 学習計画タスクテンプレート() Implements IServiceCalled.GetRange学習計画タスクテンプレート
        Login(NID, NPWD)
        Return Load(Of 学習計画タスクテンプレート)().Where(Function(x) x.学習計画テンプレートID.HasValue AndAlso 学習計画テンプレートcID.Contains(x.学習計画テンプレートID.Value)).ToArray
    End Function

    Public Function Getスケジュール(NID As String, NPWD As String, コースID As Integer) As スケジュール() Implements IServiceCalled.Getスケジュール
        Login(NID, NPWD)
        Return Load(Of スケジュール)().Where(Function(x) x.コースID.Equals(コースID)).ToArray
    End Function

#Region "Task forms"
    Public Function Get学習計画Async(NID As String, NPWD As String, 利用者ID As Integer) As Task(Of 学習計画()) Implements IServiceCalled.Get学習計画Async
        Return Task.FromResult(Get学習計画(NID, NPWD, 利用者ID))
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
    Public Function UpdateRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスク() As 学習計画タスク) As Task Implements IServiceCalled.UpdateRange学習計画タスクAsync
        UpdateRange学習計画タスク(NID, NPWD, 学習計画タスク)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスクcID() As Integer) As Task Implements IServiceCalled.DeleteRange学習計画タスクAsync
        DeleteRange学習計画タスク(NID, NPWD, 学習計画タスクcID)
        Return Task.FromResult(0)
    End Function
    Public Function Get学習計画テンプレートAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of 学習計画テンプレート()) Implements IServiceCalled.Get学習計画テンプレートAsync
        Return Task.FromResult(Get学習計画テンプレート(NID, NPWD, コースID))
    End Function
    Public Function GetRange学習計画タスクテンプレートAsync(NID As String, NPWD As String, 学習計画テンプレートcID() As Integer) As Task(Of 学習計画タスクテンプレート()) Implements IServiceCalled.GetRange学習計画タスクテンプレートAsync
        Return Task.FromResult(GetRange学習計画タスクテンプレート(NID, NPWD, 学習計画テンプレートcID))
    End Function
    Public Function GetスケジュールAsync(NID As String, NPWD As String, コースID As Integer) As Task(Of スケジュール()) Implements IServiceCalled.GetスケジュールAsync
        Return Task.FromResult(Getスケジュール(NID, NPWD, コースID))
    End Function
#End Region

End Class
