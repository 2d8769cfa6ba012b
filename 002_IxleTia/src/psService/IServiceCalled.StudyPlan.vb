Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The premium service operations that ps学習計画 (the learner's study plan) calls, declared as in
    ''' IService.vb (stubs/PremiumServer/PremiumServer.StudyPlan.vb hosts them).
    ''' </summary>
    Partial Public Interface IServiceCalled
        <OperationContract> Function Get学習計画(NID As String, NPWD As String, 利用者ID As Integer) As 学習計画()
        <OperationContract> Function Get学習計画Async(NID As String, NPWD As String, 利用者ID As Integer) As Task(Of 学習計画())
        <OperationContract> Sub UpdateRange学習計画タスク(NID As String, NPWD As String, 学習計画タスク() As 学習計画タスク)
        <OperationContract> Function UpdateRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスク() As 学習計画タスク) As Task
        <OperationContract> Sub DeleteRange学習計画タスク(NID As String, NPWD As String, 学習計画タスクcID() As Integer)
        <OperationContract> Function DeleteRange学習計画タスクAsync(NID As String, NPWD As String, 学習計画タスクcID() As Integer) As Task
    End Interface

End Namespace
