Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The operations of IService whose proxy part is in Com.vb (the *Enc forms).
    ''' </summary>
    Partial Public Interface IService
        ''' <summary>
        ''' These operations join the same IService contract as the main part of the partial
        ''' interface, so no name here may repeat a name declared there. Each synchronous form is
        ''' followed by a Task-returning form with the same parameters, which WCF treats as the same
        ''' operation with the Async suffix dropped.
        ''' </summary>
        <OperationContract> Function GetUsersByCourseIDEnc(NID As String, NPWD As String, CourseID As Integer) As 利用者()
        <OperationContract> Function GetUsersByCourseIDEncAsync(NID As String, NPWD As String, CourseID As Integer) As Task(Of 利用者())
        <OperationContract> Function GetUserByUserIDEnc(NID As String, NPWD As String, UserID As Integer) As 利用者
        <OperationContract> Function GetUserByUserIDEncAsync(NID As String, NPWD As String, UserID As Integer) As Task(Of 利用者)
        <OperationContract> Function GetUsersBySchoolIDEnc(NID As String, NPWD As String, SchoolID As String) As 利用者()
        <OperationContract> Function GetUsersBySchoolIDEncAsync(NID As String, NPWD As String, SchoolID As String) As Task(Of 利用者())
        ''' <summary>
        ''' Takes an array of login IDs within one school and returns an array of users.
        ''' </summary>
        <OperationContract> Function GetUsersByLoginIDEnc(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As 利用者()
        <OperationContract> Function GetUsersByLoginIDEncAsync(NID As String, NPWD As String, SchoolID As String, UserLoginID() As String) As Task(Of 利用者())
        ''' <summary>
        ''' The Enc2 forms sit beside the Enc forms under separate names, because a WCF contract
        ''' cannot hold two operations with the same name.
        ''' </summary>
        <OperationContract> Function GetUsersEnc2(NID As String, NPWD As String) As 利用者()
        <OperationContract> Function GetUsersEnc2Async(NID As String, NPWD As String) As Task(Of 利用者())
        <OperationContract> Function GetUsersByUserIDEnc2(NID As String, NPWD As String, UserID() As Integer) As 利用者()
        <OperationContract> Function GetUsersByUserIDEnc2Async(NID As String, NPWD As String, UserID() As Integer) As Task(Of 利用者())
        ''' <summary>
        ''' Filters by a UserCondition within one school.
        ''' </summary>
        <OperationContract> Function GetUsersByConditionEnc2(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As 利用者()
        <OperationContract> Function GetUsersByConditionEnc2Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition) As Task(Of 利用者())
    End Interface

End Namespace
