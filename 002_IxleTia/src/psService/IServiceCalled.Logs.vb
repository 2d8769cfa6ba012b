Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The question logs (学習問題ログ) a study run sends and the administration and R&amp;D tools read, and the exam log
    ''' (試験ログ) an exam that is not CAT sends (stubs/PremiumServer.Logs.vb hosts them).
    ''' </summary>
    Partial Public Interface IServiceCalled
        ''' <summary>
        ''' Set学習問題ログ sends the whole 学習問題ログ array in one request-reply message and returns nothing.
        ''' A caller therefore learns of a failure only through a fault raised as an exception.
        ''' </summary>
        <OperationContract> Sub Set学習問題ログ(NID As String, NPWD As String, 学習問題ログc() As 学習問題ログ)
        <OperationContract> Function Set学習問題ログAsync(NID As String, NPWD As String, 学習問題ログc() As 学習問題ログ) As Task
        <OperationContract> Function Get学習問題ログByコースID_科目ID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログByコースID_科目IDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of 学習問題ログ())
        ''' <summary>
        ''' This read takes an array of コース利用者ID, while the one above takes a single コースID. Both
        ''' filter by a 科目ID array.
        ''' </summary>
        <OperationContract> Function Get学習問題ログByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of 学習問題ログ())
        ''' <summary>
        ''' The two suffixed reads take 科目ID and スクールID arrays and no course filter.
        ''' </summary>
        <OperationContract> Function Get学習問題ログ_解説数0判定数1(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログ_解説数0判定数1Async(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As Task(Of 学習問題ログ())
        <OperationContract> Function Get学習問題ログ_解説数0誤答数0(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As 学習問題ログ()
        <OperationContract> Function Get学習問題ログ_解説数0誤答数0Async(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As Task(Of 学習問題ログ())
        ''' <summary>
        ''' Add試験ログ returns a 試験ログ, which is the only route by which values the service sets on the
        ''' added log reach the caller.
        ''' </summary>
        <OperationContract> Function Add試験ログ(NID As String, NPWD As String, 試験ログ As 試験ログ) As 試験ログ
        <OperationContract> Function Add試験ログAsync(NID As String, NPWD As String, 試験ログ As 試験ログ) As Task(Of 試験ログ)
    End Interface

End Namespace
