Imports System.ServiceModel

Namespace psService

    ''' <summary>The operations ps運用ツール (the operations tool) calls, declared as in IService.</summary>
    Partial Public Interface IServiceCalled
        ''' <summary>
        ''' SchoolID is an Integer here but a String in GetUsersByCondition2 and GetCountUsers2, so
        ''' a caller holding one form must convert it for the other.
        ''' </summary>
        <OperationContract> Function GetOperatorToolData(NID As String, NPWD As String, SchoolID As Integer) As OperatorToolData
        <OperationContract> Function GetOperatorToolDataAsync(NID As String, NPWD As String, SchoolID As Integer) As Task(Of OperatorToolData)
        <OperationContract> Function GetUsersByCondition2(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As 利用者()
        <OperationContract> Function GetUsersByCondition2Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Task(Of 利用者())
        ''' <summary>
        ''' GetCountUsers2 takes the same SchoolID and UserCondition2 as GetUsersByCondition2, so
        ''' one condition object can drive both the count and the list. It returns a plain Integer.
        ''' </summary>
        <OperationContract> Function GetCountUsers2(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Integer
        <OperationContract> Function GetCountUsers2Async(NID As String, NPWD As String, SchoolID As String, Condition As UserCondition2) As Task(Of Integer)
        ''' <summary>
        ''' DeleteAdministrators and DeleteCourses are request-reply Subs that take Integer ID
        ''' arrays. They return once the service replies and report failure only as a fault.
        ''' </summary>
        <OperationContract> Sub DeleteAdministrators(NID As String, NPWD As String, AdministratorID() As Integer)
        <OperationContract> Function DeleteAdministratorsAsync(NID As String, NPWD As String, AdministratorID() As Integer) As Task
        <OperationContract> Sub DeleteCourses(NID As String, NPWD As String, CourseID() As Integer)
        <OperationContract> Function DeleteCoursesAsync(NID As String, NPWD As String, CourseID() As Integer) As Task
        <OperationContract> Function Get利用者管理者登録ログ(NID As String, NPWD As String, スクールID As String, 開始日 As Date, 終了日 As Date) As 利用者管理者登録ログ()
        <OperationContract> Function Get利用者管理者登録ログAsync(NID As String, NPWD As String, スクールID As String, 開始日 As Date, 終了日 As Date) As Task(Of 利用者管理者登録ログ())
        ''' <summary>
        ''' Get利用者管理者登録ログ takes one スクールID, while this form takes an array. Both bound the read by
        ''' the 開始日 and 終了日 Dates.
        ''' </summary>
        <OperationContract> Function Get利用者管理者登録ログByスクールID(NID As String, NPWD As String, スクールID() As String, 開始日 As Date, 終了日 As Date) As 利用者管理者登録ログ()
        <OperationContract> Function Get利用者管理者登録ログByスクールIDAsync(NID As String, NPWD As String, スクールID() As String, 開始日 As Date, 終了日 As Date) As Task(Of 利用者管理者登録ログ())
        ''' <summary>
        ''' AddRange利用者管理者登録ログ returns an array of 利用者管理者登録ログ, which is how any values the service
        ''' sets reach the caller.
        ''' </summary>
        <OperationContract> Function AddRange利用者管理者登録ログ(NID As String, NPWD As String, 利用者管理者登録ログ() As 利用者管理者登録ログ) As 利用者管理者登録ログ()
        <OperationContract> Function AddRange利用者管理者登録ログAsync(NID As String, NPWD As String, 利用者管理者登録ログ() As 利用者管理者登録ログ) As Task(Of 利用者管理者登録ログ())
    End Interface

End Namespace
