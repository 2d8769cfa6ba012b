' The premium server's operations for ps学習計画 (the learner's study plan): the learner's plans, their tasks'
' due dates and deleting tasks. Part of the replacement server described in
' PremiumServer.vb; the data stays in its XML files. The plan and template reads, Update学習計画,
' DeleteRange学習計画 and Getスケジュール it shares with ps管理ツール are in PremiumServer.Admin.vb.
Partial Public Class PremiumService

    Public Function Get学習計画(NID As String, NPWD As String, 利用者ID As Integer) As 学習計画() Implements IServiceCalled.Get学習計画
        Login(NID, NPWD)
        Return Load(Of 学習計画)().Where(Function(x) x.利用者ID = 利用者ID).ToArray
    End Function

    Public Sub UpdateRange学習計画タスク(NID As String, NPWD As String, 学習計画タスク() As 学習計画タスク) Implements IServiceCalled.UpdateRange学習計画タスク
        Login(NID, NPWD)
        Replace(学習計画タスク, Function(x) CStr(x.学習計画タスクID))
    End Sub

    Public Sub DeleteRange学習計画タスク(NID As String, NPWD As String, 学習計画タスクcID() As Integer) Implements IServiceCalled.DeleteRange学習計画タスク
        Login(NID, NPWD)
        Remove(Of 学習計画タスク)(学習計画タスクcID.Select(Function(x) CStr(x)), Function(x) CStr(x.学習計画タスクID))
    End Sub

#Region "Task forms"
    Public Function Get学習計画Async(NID As String, NPWD As String, 利用者ID As Integer) As Task(Of 学習計画()) Implements IServiceCalled.Get学習計画Async
        Return Task.FromResult(Get学習計画(NID, NPWD, 利用者ID))
    End Function
    Public Function UpdateRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスク() As 学習計画タスク) As Task Implements IServiceCalled.UpdateRange学習計画タスクAsync
        UpdateRange学習計画タスク(NID, NPWD, 学習計画タスク)
        Return Task.FromResult(0)
    End Function
    Public Function DeleteRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスクcID() As Integer) As Task Implements IServiceCalled.DeleteRange学習計画タスクAsync
        DeleteRange学習計画タスク(NID, NPWD, 学習計画タスクcID)
        Return Task.FromResult(0)
    End Function
#End Region

End Class
