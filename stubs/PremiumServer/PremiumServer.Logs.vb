' The premium server's question logs and exam logs: Set学習問題ログ keeps one row per user, subject and question
' with the counts added up, the Get学習問題ログ… operations read those rows, Add試験ログ stores an exam's log.
' Part of the replacement server described in PremiumServer.vb; the data stays in its XML files.
Partial Public Class PremiumService

    Public Sub Set学習問題ログ(NID As String, NPWD As String, 学習問題ログc() As 学習問題ログ) Implements IServiceCalled.Set学習問題ログ
        Login(NID, NPWD)
        Dim all = Load(Of 学習問題ログ)()
        For Each x In 学習問題ログc
            Dim r = all.FirstOrDefault(Function(y) y.利用者ID = x.利用者ID AndAlso y.科目ID = x.科目ID AndAlso y.問題ID = x.問題ID)
            If r Is Nothing Then
                r = New 学習問題ログ With {.利用者ID = x.利用者ID, .科目ID = x.科目ID, .問題ID = x.問題ID, .正答数 = 0, .誤答数 = 0, .解説数 = 0, .問題時間_秒 = 0}
                all.Add(r)
            End If
            r.正答数 += x.正答数.GetValueOrDefault
            r.誤答数 += x.誤答数.GetValueOrDefault
            r.解説数 += x.解説数.GetValueOrDefault
            r.問題時間_秒 += x.問題時間_秒.GetValueOrDefault
        Next
        Save(all)
    End Sub

    Private Shared Function 学習問題ログ_利用者(ByVal users As IEnumerable(Of Integer), ByVal 科目ID() As String) As 学習問題ログ()
        Return Load(Of 学習問題ログ)().Where(Function(x) users.Contains(x.利用者ID) AndAlso 科目指定(科目ID, x.科目ID)).ToArray
    End Function

    Private Shared Function スクールの利用者ID(ByVal スクールID() As String) As List(Of Integer)
        Return Load(Of 利用者)().Where(Function(x) スクールID.Contains(x.スクールID)).Select(Function(x) x.利用者ID).ToList
    End Function

    Public Function Get学習問題ログByコースID_科目ID(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As 学習問題ログ() Implements IServiceCalled.Get学習問題ログByコースID_科目ID
        Login(NID, NPWD)
        Return 学習問題ログ_利用者(コースの利用者ID(コースID), 科目ID)
    End Function

    Public Function Get学習問題ログByコース利用者ID_科目ID(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As 学習問題ログ() Implements IServiceCalled.Get学習問題ログByコース利用者ID_科目ID
        Login(NID, NPWD)
        Return 学習問題ログ_利用者(コース利用者ID, 科目ID)
    End Function

    ''' <summary>The rows judged once (one right or one wrong answer) without a look at the explanation.</summary>
    Public Function Get学習問題ログ_解説数0判定数1(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As 学習問題ログ() Implements IServiceCalled.Get学習問題ログ_解説数0判定数1
        Login(NID, NPWD)
        Return 学習問題ログ_利用者(スクールの利用者ID(スクールID), 科目ID).Where(Function(x) x.解説数 = 0 AndAlso x.正答数 + x.誤答数 = 1).ToArray
    End Function

    ''' <summary>The rows without a wrong answer and without a look at the explanation.</summary>
    Public Function Get学習問題ログ_解説数0誤答数0(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As 学習問題ログ() Implements IServiceCalled.Get学習問題ログ_解説数0誤答数0
        Login(NID, NPWD)
        Return 学習問題ログ_利用者(スクールの利用者ID(スクールID), 科目ID).Where(Function(x) x.解説数 = 0 AndAlso x.誤答数 = 0).ToArray
    End Function

    Public Function Add試験ログ(NID As String, NPWD As String, 試験ログ As 試験ログ) As 試験ログ Implements IServiceCalled.Add試験ログ
        Login(NID, NPWD)
        Return Add({試験ログ}, Function(x) x.試験ログID, Sub(x, id) x.試験ログID = id)(0)
    End Function

    ''' <summary>
    ''' Each wrapper in this file does its work synchronously and returns an already finished task,
    ''' so a failed Login or other exception is thrown by the call itself. A task-based asynchronous
    ''' call in .NET would instead hand back the task and report such a failure when the task is
    ''' awaited.
    ''' </summary>
    Public Function Set学習問題ログAsync(NID As String, NPWD As String, 学習問題ログc() As 学習問題ログ) As Task Implements IServiceCalled.Set学習問題ログAsync
        Set学習問題ログ(NID, NPWD, 学習問題ログc)
        Return Task.FromResult(0)
    End Function
    Public Function Get学習問題ログByコースID_科目IDAsync(NID As String, NPWD As String, コースID As Integer, 科目ID() As String) As Task(Of 学習問題ログ()) Implements IServiceCalled.Get学習問題ログByコースID_科目IDAsync
        Return Task.FromResult(Get学習問題ログByコースID_科目ID(NID, NPWD, コースID, 科目ID))
    End Function
    Public Function Get学習問題ログByコース利用者ID_科目IDAsync(NID As String, NPWD As String, コース利用者ID() As Integer, 科目ID() As String) As Task(Of 学習問題ログ()) Implements IServiceCalled.Get学習問題ログByコース利用者ID_科目IDAsync
        Return Task.FromResult(Get学習問題ログByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID))
    End Function
    Public Function Get学習問題ログ_解説数0判定数1Async(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As Task(Of 学習問題ログ()) Implements IServiceCalled.Get学習問題ログ_解説数0判定数1Async
        Return Task.FromResult(Get学習問題ログ_解説数0判定数1(NID, NPWD, 科目ID, スクールID))
    End Function
    Public Function Get学習問題ログ_解説数0誤答数0Async(NID As String, NPWD As String, 科目ID() As String, スクールID() As String) As Task(Of 学習問題ログ()) Implements IServiceCalled.Get学習問題ログ_解説数0誤答数0Async
        Return Task.FromResult(Get学習問題ログ_解説数0誤答数0(NID, NPWD, 科目ID, スクールID))
    End Function
    Public Function Add試験ログAsync(NID As String, NPWD As String, 試験ログ As 試験ログ) As Task(Of 試験ログ) Implements IServiceCalled.Add試験ログAsync
        Return Task.FromResult(Add試験ログ(NID, NPWD, 試験ログ))
    End Function
End Class
