' Exposes the remote IService operations for 習熟度, ポイントサマリー, クリア, ボーナス, 学習計画 and its タスク and
' テンプレート, CAT環境設定, 試験ログ and CATログ analysis as ordinary methods, each forwarding its arguments
' unchanged to MyBase.Channel, the IService-typed channel that ClientBase maintains. Every
' operation shown comes as a pair except the last: a blocking method that returns once the reply
' arrives, and an Async method that hands back the channel's Task without awaiting it. NID and
' NPWD lead every parameter list and are forwarded on every call, so callers must supply them each
' time. This code keeps no fields of its own; the only shared state is the inherited channel,
' whose opened, faulted or closed state governs every call. Nothing here validates, caches or
' reshapes data, so every rule on arguments is enforced by the service alone.
Imports System

Namespace psService
    
    Partial Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IxleTia.psService.IService)
        Implements IxleTia.psService.IService
        
        ''' <summary>
        ''' The channel's Task is returned as is, not awaited, so a fault from the service reaches
        ''' the caller only when the caller awaits or inspects that Task. The Implements clause, not
        ''' the method name, binds this method to the contract operation, so renaming it is harmless
        ''' while the clause stays.
        ''' </summary>
        Public Function Set習熟度Async(ByVal NID As String, ByVal NPWD As String, ByVal 習熟度 As 習熟度) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Set習熟度Async
            Return MyBase.Channel.Set習熟度Async(NID, NPWD, 習熟度)
        End Function
        
        ''' <summary>
        ''' Sends the whole 習熟度c array in one request instead of one call per element. The array is
        ''' forwarded untouched, so Nothing or an empty array goes to the service as is and its
        ''' handling is decided there.
        ''' </summary>
        Public Sub SetRange習熟度(ByVal NID As String, ByVal NPWD As String, ByVal 習熟度c() As 習熟度) Implements IxleTia.psService.IService.SetRange習熟度
            MyBase.Channel.SetRange習熟度(NID, NPWD, 習熟度c)
        End Sub
        
        ''' <summary>
        ''' Async twin of SetRange習熟度; the Task carries no result, only completion or failure of the
        ''' batch.
        ''' </summary>
        Public Function SetRange習熟度Async(ByVal NID As String, ByVal NPWD As String, ByVal 習熟度c() As 習熟度) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.SetRange習熟度Async
            Return MyBase.Channel.SetRange習熟度Async(NID, NPWD, 習熟度c)
        End Function
        
        ''' <summary>
        ''' Removal is keyed by the pair 利用者ID and 科目ID, not by a 習熟度 object. Nothing comes back, so
        ''' a caller that must know what was removed has to read the data again afterwards.
        ''' </summary>
        Public Sub Delete習熟度(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) Implements IxleTia.psService.IService.Delete習熟度
            MyBase.Channel.Delete習熟度(NID, NPWD, 利用者ID, 科目ID)
        End Sub
        
        ''' <summary>
        ''' Like the other Async members, this one shares the single inherited channel with the
        ''' blocking calls; if that channel faults, both forms fail until the client is replaced.
        ''' </summary>
        Public Function Delete習熟度Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete習熟度Async
            Return MyBase.Channel.Delete習熟度Async(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Unlike the Get and Set members below, which return arrays, this operation yields a
        ''' single ポイントサマリー for the given 利用者ID and 科目ID; callers must handle that shape difference.
        ''' </summary>
        Public Function ポイントサマリー修正(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As ポイントサマリー Implements IxleTia.psService.IService.ポイントサマリー修正
            Return MyBase.Channel.ポイントサマリー修正(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' The Task(Of ポイントサマリー) completes with the same single object the blocking form would
        ''' return.
        ''' </summary>
        Public Function ポイントサマリー修正Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of ポイントサマリー) Implements IxleTia.psService.IService.ポイントサマリー修正Async
            Return MyBase.Channel.ポイントサマリー修正Async(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Takes no filter beyond NID and NPWD, so which ポイントサマリーチェック rows come back is decided
        ''' entirely by the service.
        ''' </summary>
        Public Function Getポイントサマリーチェック(ByVal NID As String, ByVal NPWD As String) As ポイントサマリーチェック() Implements IxleTia.psService.IService.Getポイントサマリーチェック
            Return MyBase.Channel.Getポイントサマリーチェック(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Async form of the unfiltered check query; the result array arrives through the Task.
        ''' </summary>
        Public Function GetポイントサマリーチェックAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of ポイントサマリーチェック()) Implements IxleTia.psService.IService.GetポイントサマリーチェックAsync
            Return MyBase.Channel.GetポイントサマリーチェックAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' The whole 利用者 object is serialized into the request rather than only an ID, so the
        ''' service receives every serialized member of it; the argument itself is not updated by
        ''' the call.
        ''' </summary>
        Public Function Getポイントサマリー(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID As String) As ポイントサマリー() Implements IxleTia.psService.IService.Getポイントサマリー
            Return MyBase.Channel.Getポイントサマリー(NID, NPWD, 利用者, 科目ID)
        End Function
        
        ''' <summary>
        ''' Same request as Getポイントサマリー, delivered through a Task(Of ポイントサマリー()).
        ''' </summary>
        Public Function GetポイントサマリーAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of ポイントサマリー()) Implements IxleTia.psService.IService.GetポイントサマリーAsync
            Return MyBase.Channel.GetポイントサマリーAsync(NID, NPWD, 利用者, 科目ID)
        End Function
        
        ''' <summary>
        ''' Accepts many 科目ID values in one round trip: three subjects cost one request here instead
        ''' of three calls to Getポイントサマリー.
        ''' </summary>
        Public Function GetRangeポイントサマリー(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID() As String) As ポイントサマリー() Implements IxleTia.psService.IService.GetRangeポイントサマリー
            Return MyBase.Channel.GetRangeポイントサマリー(NID, NPWD, 利用者, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async form of the multi-subject query; the 科目ID array is forwarded untouched.
        ''' </summary>
        Public Function GetRangeポイントサマリーAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of ポイントサマリー()) Implements IxleTia.psService.IService.GetRangeポイントサマリーAsync
            Return MyBase.Channel.GetRangeポイントサマリーAsync(NID, NPWD, 利用者, 科目ID)
        End Function
        
        ''' <summary>
        ''' Selects by an Integer コースID instead of a 利用者 object, so the result can span every user
        ''' the service associates with that course.
        ''' </summary>
        Public Function GetRangeポイントサマリーByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As ポイントサマリー() Implements IxleTia.psService.IService.GetRangeポイントサマリーByコースID
            Return MyBase.Channel.GetRangeポイントサマリーByコースID(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of the course-level query.
        ''' </summary>
        Public Function GetRangeポイントサマリーByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of ポイントサマリー()) Implements IxleTia.psService.IService.GetRangeポイントサマリーByコースIDAsync
            Return MyBase.Channel.GetRangeポイントサマリーByコースIDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Takes two independent arrays, コース利用者ID and 科目ID. Nothing here checks their lengths or
        ''' pairs their elements, so whether they are matched pairwise or crossed is defined only by
        ''' the service.
        ''' </summary>
        Public Function GetRangeポイントサマリーByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As ポイントサマリー() Implements IxleTia.psService.IService.GetRangeポイントサマリーByコース利用者ID_科目ID
            Return MyBase.Channel.GetRangeポイントサマリーByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin; the two arrays are passed in the same order, IDs first, subjects second.
        ''' </summary>
        Public Function GetRangeポイントサマリーByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of ポイントサマリー()) Implements IxleTia.psService.IService.GetRangeポイントサマリーByコース利用者ID_科目IDAsync
            Return MyBase.Channel.GetRangeポイントサマリーByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Although it writes for a single 科目ID, it returns a ポイントサマリー array, the service's reply
        ''' after the write.
        ''' </summary>
        Public Function Setポイントサマリー(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID As String) As ポイントサマリー() Implements IxleTia.psService.IService.Setポイントサマリー
            Return MyBase.Channel.Setポイントサマリー(NID, NPWD, 利用者, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async form of Setポイントサマリー; the returned array arrives through the Task.
        ''' </summary>
        Public Function SetポイントサマリーAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of ポイントサマリー()) Implements IxleTia.psService.IService.SetポイントサマリーAsync
            Return MyBase.Channel.SetポイントサマリーAsync(NID, NPWD, 利用者, 科目ID)
        End Function
        
        ''' <summary>
        ''' 習熟度A, 習熟度B and クリア are all Integer and forwarded positionally, so swapping any two at a
        ''' call site compiles silently and sends the wrong values; keep their order aligned with
        ''' the contract.
        ''' </summary>
        Public Function Setポイントサマリー2(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID As String, ByVal 習熟度A As Integer, ByVal 習熟度B As Integer, ByVal クリア As Integer) As ポイントサマリー() Implements IxleTia.psService.IService.Setポイントサマリー2
            Return MyBase.Channel.Setポイントサマリー2(NID, NPWD, 利用者, 科目ID, 習熟度A, 習熟度B, クリア)
        End Function
        
        ''' <summary>
        ''' Same positional rule as Setポイントサマリー2: the three trailing Integers must stay in the order
        ''' 習熟度A, 習熟度B, クリア.
        ''' </summary>
        Public Function Setポイントサマリー2Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者 As 利用者, ByVal 科目ID As String, ByVal 習熟度A As Integer, ByVal 習熟度B As Integer, ByVal クリア As Integer) As System.Threading.Tasks.Task(Of ポイントサマリー()) Implements IxleTia.psService.IService.Setポイントサマリー2Async
            Return MyBase.Channel.Setポイントサマリー2Async(NID, NPWD, 利用者, 科目ID, 習熟度A, 習熟度B, クリア)
        End Function
        
        ''' <summary>
        ''' One 利用者ID combined with many 科目ID values; the result is an array of クリア, possibly empty,
        ''' as the service returns it.
        ''' </summary>
        Public Function Getクリア(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As クリア() Implements IxleTia.psService.IService.Getクリア
            Return MyBase.Channel.Getクリア(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of Getクリア.
        ''' </summary>
        Public Function GetクリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of クリア()) Implements IxleTia.psService.IService.GetクリアAsync
            Return MyBase.Channel.GetクリアAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Course-wide form: an Integer コースID replaces the single user, with the same 科目ID array
        ''' filter.
        ''' </summary>
        Public Function GetクリアByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As クリア() Implements IxleTia.psService.IService.GetクリアByコースID
            Return MyBase.Channel.GetクリアByコースID(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of the course-wide クリア query.
        ''' </summary>
        Public Function GetクリアByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of クリア()) Implements IxleTia.psService.IService.GetクリアByコースIDAsync
            Return MyBase.Channel.GetクリアByコースIDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' As with the ポイントサマリー version, the コース利用者ID and 科目ID arrays are independent, and how they
        ''' combine is left to the service.
        ''' </summary>
        Public Function GetクリアByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As クリア() Implements IxleTia.psService.IService.GetクリアByコース利用者ID_科目ID
            Return MyBase.Channel.GetクリアByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin; argument order matches the blocking form exactly.
        ''' </summary>
        Public Function GetクリアByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of クリア()) Implements IxleTia.psService.IService.GetクリアByコース利用者ID_科目IDAsync
            Return MyBase.Channel.GetクリアByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Filters only by a UsersID array with no 科目ID argument, so the reply may cover every
        ''' subject for those users.
        ''' </summary>
        Public Function GetクリアByUsersID(ByVal NID As String, ByVal NPWD As String, ByVal UsersID() As Integer) As クリア() Implements IxleTia.psService.IService.GetクリアByUsersID
            Return MyBase.Channel.GetクリアByUsersID(NID, NPWD, UsersID)
        End Function
        
        ''' <summary>
        ''' Async twin of the user-only クリア query.
        ''' </summary>
        Public Function GetクリアByUsersIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal UsersID() As Integer) As System.Threading.Tasks.Task(Of クリア()) Implements IxleTia.psService.IService.GetクリアByUsersIDAsync
            Return MyBase.Channel.GetクリアByUsersIDAsync(NID, NPWD, UsersID)
        End Function
        
        ''' <summary>
        ''' Builds a クリア from just two identifiers and returns the object the service produced,
        ''' which is the only place to read what was stored.
        ''' </summary>
        Public Function Addクリア(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As クリア Implements IxleTia.psService.IService.Addクリア
            Return MyBase.Channel.Addクリア(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' The created クリア is delivered through the Task(Of クリア).
        ''' </summary>
        Public Function AddクリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of クリア) Implements IxleTia.psService.IService.AddクリアAsync
            Return MyBase.Channel.AddクリアAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Removes for one 利用者ID across a whole 科目ID array in a single request; no result is
        ''' returned.
        ''' </summary>
        Public Sub Deleteクリア(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) Implements IxleTia.psService.IService.Deleteクリア
            MyBase.Channel.Deleteクリア(NID, NPWD, 利用者ID, 科目ID)
        End Sub
        
        ''' <summary>
        ''' Async twin; the Task only signals completion or failure of the delete.
        ''' </summary>
        Public Function DeleteクリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteクリアAsync
            Return MyBase.Channel.DeleteクリアAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Same shape as Getクリア: one user, many subjects, an array in reply.
        ''' </summary>
        Public Function Getボーナス(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As ボーナス() Implements IxleTia.psService.IService.Getボーナス
            Return MyBase.Channel.Getボーナス(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of Getボーナス.
        ''' </summary>
        Public Function GetボーナスAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of ボーナス()) Implements IxleTia.psService.IService.GetボーナスAsync
            Return MyBase.Channel.GetボーナスAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Course-wide ボーナス query mirroring GetクリアByコースID.
        ''' </summary>
        Public Function GetボーナスByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As ボーナス() Implements IxleTia.psService.IService.GetボーナスByコースID
            Return MyBase.Channel.GetボーナスByコースID(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of the course-wide ボーナス query.
        ''' </summary>
        Public Function GetボーナスByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of ボーナス()) Implements IxleTia.psService.IService.GetボーナスByコースIDAsync
            Return MyBase.Channel.GetボーナスByコースIDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends a full ボーナス object and receives one back; the argument is not updated by the call,
        ''' so any values the reply carries must be read from the returned instance.
        ''' </summary>
        Public Function Addボーナス(ByVal NID As String, ByVal NPWD As String, ByVal ボーナス As ボーナス) As ボーナス Implements IxleTia.psService.IService.Addボーナス
            Return MyBase.Channel.Addボーナス(NID, NPWD, ボーナス)
        End Function
        
        ''' <summary>
        ''' The reply ボーナス arrives through the Task, with the same rule of reading results from the
        ''' returned object.
        ''' </summary>
        Public Function AddボーナスAsync(ByVal NID As String, ByVal NPWD As String, ByVal ボーナス As ボーナス) As System.Threading.Tasks.Task(Of ボーナス) Implements IxleTia.psService.IService.AddボーナスAsync
            Return MyBase.Channel.AddボーナスAsync(NID, NPWD, ボーナス)
        End Function
        
        ''' <summary>
        ''' Parameter shape matches Deleteクリア, one user and many subjects, so the two are easy to
        ''' confuse at call sites.
        ''' </summary>
        Public Sub Deleteボーナス(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) Implements IxleTia.psService.IService.Deleteボーナス
            MyBase.Channel.Deleteボーナス(NID, NPWD, 利用者ID, 科目ID)
        End Sub
        
        ''' <summary>
        ''' Async twin of Deleteボーナス.
        ''' </summary>
        Public Function DeleteボーナスAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteボーナスAsync
            Return MyBase.Channel.DeleteボーナスAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns every 学習計画 the service holds for one 利用者ID; their IDs feed GetRange学習計画タスク and
        ''' DeleteRange学習計画.
        ''' </summary>
        Public Function Get学習計画(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer) As 学習計画() Implements IxleTia.psService.IService.Get学習計画
            Return MyBase.Channel.Get学習計画(NID, NPWD, 利用者ID)
        End Function
        
        ''' <summary>
        ''' Async twin of Get学習計画.
        ''' </summary>
        Public Function Get学習計画Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer) As System.Threading.Tasks.Task(Of 学習計画()) Implements IxleTia.psService.IService.Get学習計画Async
            Return MyBase.Channel.Get学習計画Async(NID, NPWD, 利用者ID)
        End Function
        
        ''' <summary>
        ''' Course-level variant, keyed by コースID instead of a user.
        ''' </summary>
        Public Function Get学習計画ByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As 学習計画() Implements IxleTia.psService.IService.Get学習計画ByコースID
            Return MyBase.Channel.Get学習計画ByコースID(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Async twin of the course-level 学習計画 query.
        ''' </summary>
        Public Function Get学習計画ByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As System.Threading.Tasks.Task(Of 学習計画()) Implements IxleTia.psService.IService.Get学習計画ByコースIDAsync
            Return MyBase.Channel.Get学習計画ByコースIDAsync(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Returns the service's copy of the added 学習計画, which is where any ID needed by later タスク
        ''' calls must be read from.
        ''' </summary>
        Public Function Add学習計画(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画 As 学習計画) As 学習計画 Implements IxleTia.psService.IService.Add学習計画
            Return MyBase.Channel.Add学習計画(NID, NPWD, 学習計画)
        End Function
        
        ''' <summary>
        ''' Async twin; the stored 学習計画 arrives through the Task.
        ''' </summary>
        Public Function Add学習計画Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画 As 学習計画) As System.Threading.Tasks.Task(Of 学習計画) Implements IxleTia.psService.IService.Add学習計画Async
            Return MyBase.Channel.Add学習計画Async(NID, NPWD, 学習計画)
        End Function
        
        ''' <summary>
        ''' Sends the whole object for update; nothing is returned, so the caller's instance stays
        ''' as it was sent.
        ''' </summary>
        Public Sub Update学習計画(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画 As 学習計画) Implements IxleTia.psService.IService.Update学習計画
            MyBase.Channel.Update学習計画(NID, NPWD, 学習計画)
        End Sub
        
        ''' <summary>
        ''' Async twin of Update学習計画.
        ''' </summary>
        Public Function Update学習計画Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画 As 学習計画) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update学習計画Async
            Return MyBase.Channel.Update学習計画Async(NID, NPWD, 学習計画)
        End Function
        
        ''' <summary>
        ''' Deletes by an Integer ID array; duplicates or unknown IDs are forwarded as is and
        ''' handled, or rejected, by the service.
        ''' </summary>
        Public Sub DeleteRange学習計画(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画cID() As Integer) Implements IxleTia.psService.IService.DeleteRange学習計画
            MyBase.Channel.DeleteRange学習計画(NID, NPWD, 学習計画cID)
        End Sub
        
        ''' <summary>
        ''' Async twin of DeleteRange学習計画.
        ''' </summary>
        Public Function DeleteRange学習計画Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画cID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRange学習計画Async
            Return MyBase.Channel.DeleteRange学習計画Async(NID, NPWD, 学習計画cID)
        End Function
        
        ''' <summary>
        ''' Fetches タスク for several plans at once using plan IDs from Get学習計画 or Add学習計画.
        ''' </summary>
        Public Function GetRange学習計画タスク(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画cID() As Integer) As 学習計画タスク() Implements IxleTia.psService.IService.GetRange学習計画タスク
            Return MyBase.Channel.GetRange学習計画タスク(NID, NPWD, 学習計画cID)
        End Function
        
        ''' <summary>
        ''' Async twin of GetRange学習計画タスク.
        ''' </summary>
        Public Function GetRange学習計画タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画cID() As Integer) As System.Threading.Tasks.Task(Of 学習計画タスク()) Implements IxleTia.psService.IService.GetRange学習計画タスクAsync
            Return MyBase.Channel.GetRange学習計画タスクAsync(NID, NPWD, 学習計画cID)
        End Function
        
        ''' <summary>
        ''' Adds a 科目ID array filter to the plan-ID query; both arrays go through unchanged.
        ''' </summary>
        Public Function GetRange学習計画タスクBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画cID() As Integer, ByVal 科目ID() As String) As 学習計画タスク() Implements IxleTia.psService.IService.GetRange学習計画タスクBy科目ID
            Return MyBase.Channel.GetRange学習計画タスクBy科目ID(NID, NPWD, 学習計画cID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of the filtered タスク query.
        ''' </summary>
        Public Function GetRange学習計画タスクBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画cID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of 学習計画タスク()) Implements IxleTia.psService.IService.GetRange学習計画タスクBy科目IDAsync
            Return MyBase.Channel.GetRange学習計画タスクBy科目IDAsync(NID, NPWD, 学習計画cID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Single insert; read stored values from the returned 学習計画タスク, not from the argument.
        ''' </summary>
        Public Function Add学習計画タスク(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスク As 学習計画タスク) As 学習計画タスク Implements IxleTia.psService.IService.Add学習計画タスク
            Return MyBase.Channel.Add学習計画タスク(NID, NPWD, 学習計画タスク)
        End Function
        
        ''' <summary>
        ''' Async twin of Add学習計画タスク.
        ''' </summary>
        Public Function Add学習計画タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスク As 学習計画タスク) As System.Threading.Tasks.Task(Of 学習計画タスク) Implements IxleTia.psService.IService.Add学習計画タスクAsync
            Return MyBase.Channel.Add学習計画タスクAsync(NID, NPWD, 学習計画タスク)
        End Function
        
        ''' <summary>
        ''' Batch insert in one request; the returned array holds the service's records for the
        ''' batch.
        ''' </summary>
        Public Function AddRange学習計画タスク(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクc() As 学習計画タスク) As 学習計画タスク() Implements IxleTia.psService.IService.AddRange学習計画タスク
            Return MyBase.Channel.AddRange学習計画タスク(NID, NPWD, 学習計画タスクc)
        End Function
        
        ''' <summary>
        ''' Async twin of the batch insert.
        ''' </summary>
        Public Function AddRange学習計画タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクc() As 学習計画タスク) As System.Threading.Tasks.Task(Of 学習計画タスク()) Implements IxleTia.psService.IService.AddRange学習計画タスクAsync
            Return MyBase.Channel.AddRange学習計画タスクAsync(NID, NPWD, 学習計画タスクc)
        End Function
        
        ''' <summary>
        ''' Single update with no return value.
        ''' </summary>
        Public Sub Update学習計画タスク(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスク As 学習計画タスク) Implements IxleTia.psService.IService.Update学習計画タスク
            MyBase.Channel.Update学習計画タスク(NID, NPWD, 学習計画タスク)
        End Sub
        
        ''' <summary>
        ''' Async twin of Update学習計画タスク.
        ''' </summary>
        Public Function Update学習計画タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスク As 学習計画タスク) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update学習計画タスクAsync
            Return MyBase.Channel.Update学習計画タスクAsync(NID, NPWD, 学習計画タスク)
        End Function
        
        ''' <summary>
        ''' The parameter is named in the singular but is an array; every element is sent in one
        ''' request.
        ''' </summary>
        Public Sub UpdateRange学習計画タスク(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスク() As 学習計画タスク) Implements IxleTia.psService.IService.UpdateRange学習計画タスク
            MyBase.Channel.UpdateRange学習計画タスク(NID, NPWD, 学習計画タスク)
        End Sub
        
        ''' <summary>
        ''' Async twin of the batch update.
        ''' </summary>
        Public Function UpdateRange学習計画タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスク() As 学習計画タスク) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateRange学習計画タスクAsync
            Return MyBase.Channel.UpdateRange学習計画タスクAsync(NID, NPWD, 学習計画タスク)
        End Function
        
        ''' <summary>
        ''' Deletes タスク by their own IDs, not by plan IDs; passing 学習計画 IDs here targets different
        ''' records.
        ''' </summary>
        Public Sub DeleteRange学習計画タスク(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクcID() As Integer) Implements IxleTia.psService.IService.DeleteRange学習計画タスク
            MyBase.Channel.DeleteRange学習計画タスク(NID, NPWD, 学習計画タスクcID)
        End Sub
        
        ''' <summary>
        ''' Async twin of the タスク batch delete.
        ''' </summary>
        Public Function DeleteRange学習計画タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクcID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRange学習計画タスクAsync
            Return MyBase.Channel.DeleteRange学習計画タスクAsync(NID, NPWD, 学習計画タスクcID)
        End Function
        
        ''' <summary>
        ''' Templates are keyed by コースID only, unlike 学習計画, which can also be fetched per user.
        ''' </summary>
        Public Function Get学習計画テンプレート(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As 学習計画テンプレート() Implements IxleTia.psService.IService.Get学習計画テンプレート
            Return MyBase.Channel.Get学習計画テンプレート(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Async twin of Get学習計画テンプレート.
        ''' </summary>
        Public Function Get学習計画テンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As System.Threading.Tasks.Task(Of 学習計画テンプレート()) Implements IxleTia.psService.IService.Get学習計画テンプレートAsync
            Return MyBase.Channel.Get学習計画テンプレートAsync(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Mirrors Add学習計画: the returned テンプレート is the service's copy and the source of its ID for
        ''' the タスクテンプレート calls.
        ''' </summary>
        Public Function Add学習計画テンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレート As 学習計画テンプレート) As 学習計画テンプレート Implements IxleTia.psService.IService.Add学習計画テンプレート
            Return MyBase.Channel.Add学習計画テンプレート(NID, NPWD, 学習計画テンプレート)
        End Function
        
        ''' <summary>
        ''' Async twin of the template insert.
        ''' </summary>
        Public Function Add学習計画テンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレート As 学習計画テンプレート) As System.Threading.Tasks.Task(Of 学習計画テンプレート) Implements IxleTia.psService.IService.Add学習計画テンプレートAsync
            Return MyBase.Channel.Add学習計画テンプレートAsync(NID, NPWD, 学習計画テンプレート)
        End Function
        
        ''' <summary>
        ''' Template update with no return value, mirroring Update学習計画.
        ''' </summary>
        Public Sub Update学習計画テンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレート As 学習計画テンプレート) Implements IxleTia.psService.IService.Update学習計画テンプレート
            MyBase.Channel.Update学習計画テンプレート(NID, NPWD, 学習計画テンプレート)
        End Sub
        
        ''' <summary>
        ''' Async twin of the template update.
        ''' </summary>
        Public Function Update学習計画テンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレート As 学習計画テンプレート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update学習計画テンプレートAsync
            Return MyBase.Channel.Update学習計画テンプレートAsync(NID, NPWD, 学習計画テンプレート)
        End Function
        
        ''' <summary>
        ''' Deletes templates by ID array, mirroring DeleteRange学習計画.
        ''' </summary>
        Public Sub DeleteRange学習計画テンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレートcID() As Integer) Implements IxleTia.psService.IService.DeleteRange学習計画テンプレート
            MyBase.Channel.DeleteRange学習計画テンプレート(NID, NPWD, 学習計画テンプレートcID)
        End Sub
        
        ''' <summary>
        ''' Async twin of the template batch delete.
        ''' </summary>
        Public Function DeleteRange学習計画テンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレートcID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRange学習計画テンプレートAsync
            Return MyBase.Channel.DeleteRange学習計画テンプレートAsync(NID, NPWD, 学習計画テンプレートcID)
        End Function
        
        ''' <summary>
        ''' Takes template IDs, not plan IDs, although the shape matches GetRange学習計画タスク.
        ''' </summary>
        Public Function GetRange学習計画タスクテンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレートcID() As Integer) As 学習計画タスクテンプレート() Implements IxleTia.psService.IService.GetRange学習計画タスクテンプレート
            Return MyBase.Channel.GetRange学習計画タスクテンプレート(NID, NPWD, 学習計画テンプレートcID)
        End Function
        
        ''' <summary>
        ''' Async twin of the タスクテンプレート query.
        ''' </summary>
        Public Function GetRange学習計画タスクテンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレートcID() As Integer) As System.Threading.Tasks.Task(Of 学習計画タスクテンプレート()) Implements IxleTia.psService.IService.GetRange学習計画タスクテンプレートAsync
            Return MyBase.Channel.GetRange学習計画タスクテンプレートAsync(NID, NPWD, 学習計画テンプレートcID)
        End Function
        
        ''' <summary>
        ''' Adds the 科目ID array filter, as GetRange学習計画タスクBy科目ID does for plans.
        ''' </summary>
        Public Function GetRange学習計画タスクテンプレートBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレートcID() As Integer, ByVal 科目ID() As String) As 学習計画タスクテンプレート() Implements IxleTia.psService.IService.GetRange学習計画タスクテンプレートBy科目ID
            Return MyBase.Channel.GetRange学習計画タスクテンプレートBy科目ID(NID, NPWD, 学習計画テンプレートcID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of the filtered タスクテンプレート query.
        ''' </summary>
        Public Function GetRange学習計画タスクテンプレートBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画テンプレートcID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of 学習計画タスクテンプレート()) Implements IxleTia.psService.IService.GetRange学習計画タスクテンプレートBy科目IDAsync
            Return MyBase.Channel.GetRange学習計画タスクテンプレートBy科目IDAsync(NID, NPWD, 学習計画テンプレートcID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Single タスクテンプレート insert returning the service's record.
        ''' </summary>
        Public Function Add学習計画タスクテンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレート As 学習計画タスクテンプレート) As 学習計画タスクテンプレート Implements IxleTia.psService.IService.Add学習計画タスクテンプレート
            Return MyBase.Channel.Add学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレート)
        End Function
        
        ''' <summary>
        ''' Async twin of the single template-task insert.
        ''' </summary>
        Public Function Add学習計画タスクテンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレート As 学習計画タスクテンプレート) As System.Threading.Tasks.Task(Of 学習計画タスクテンプレート) Implements IxleTia.psService.IService.Add学習計画タスクテンプレートAsync
            Return MyBase.Channel.Add学習計画タスクテンプレートAsync(NID, NPWD, 学習計画タスクテンプレート)
        End Function
        
        ''' <summary>
        ''' Batch insert of タスクテンプレート in one request, returning the resulting array.
        ''' </summary>
        Public Function AddRange学習計画タスクテンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレートc() As 学習計画タスクテンプレート) As 学習計画タスクテンプレート() Implements IxleTia.psService.IService.AddRange学習計画タスクテンプレート
            Return MyBase.Channel.AddRange学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレートc)
        End Function
        
        ''' <summary>
        ''' Async twin of the template-task batch insert.
        ''' </summary>
        Public Function AddRange学習計画タスクテンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレートc() As 学習計画タスクテンプレート) As System.Threading.Tasks.Task(Of 学習計画タスクテンプレート()) Implements IxleTia.psService.IService.AddRange学習計画タスクテンプレートAsync
            Return MyBase.Channel.AddRange学習計画タスクテンプレートAsync(NID, NPWD, 学習計画タスクテンプレートc)
        End Function
        
        ''' <summary>
        ''' Single template-task update with no return value.
        ''' </summary>
        Public Sub Update学習計画タスクテンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレート As 学習計画タスクテンプレート) Implements IxleTia.psService.IService.Update学習計画タスクテンプレート
            MyBase.Channel.Update学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレート)
        End Sub
        
        ''' <summary>
        ''' Async twin of that update.
        ''' </summary>
        Public Function Update学習計画タスクテンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレート As 学習計画タスクテンプレート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update学習計画タスクテンプレートAsync
            Return MyBase.Channel.Update学習計画タスクテンプレートAsync(NID, NPWD, 学習計画タスクテンプレート)
        End Function
        
        ''' <summary>
        ''' As with UpdateRange学習計画タスク, the singular-looking parameter is an array sent whole.
        ''' </summary>
        Public Sub UpdateRange学習計画タスクテンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレート() As 学習計画タスクテンプレート) Implements IxleTia.psService.IService.UpdateRange学習計画タスクテンプレート
            MyBase.Channel.UpdateRange学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレート)
        End Sub
        
        ''' <summary>
        ''' Async twin of the template-task batch update.
        ''' </summary>
        Public Function UpdateRange学習計画タスクテンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレート() As 学習計画タスクテンプレート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateRange学習計画タスクテンプレートAsync
            Return MyBase.Channel.UpdateRange学習計画タスクテンプレートAsync(NID, NPWD, 学習計画タスクテンプレート)
        End Function
        
        ''' <summary>
        ''' IDs here are タスクテンプレート IDs, not template IDs.
        ''' </summary>
        Public Sub DeleteRange学習計画タスクテンプレート(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレートcID() As Integer) Implements IxleTia.psService.IService.DeleteRange学習計画タスクテンプレート
            MyBase.Channel.DeleteRange学習計画タスクテンプレート(NID, NPWD, 学習計画タスクテンプレートcID)
        End Sub
        
        ''' <summary>
        ''' Async twin of the template-task batch delete.
        ''' </summary>
        Public Function DeleteRange学習計画タスクテンプレートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習計画タスクテンプレートcID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRange学習計画タスクテンプレートAsync
            Return MyBase.Channel.DeleteRange学習計画タスクテンプレートAsync(NID, NPWD, 学習計画タスクテンプレートcID)
        End Function
        
        ''' <summary>
        ''' コースID is Nullable(Of Integer), so Nothing is forwarded as a null value rather than zero;
        ''' the service decides what a null course selects for the given スクールID.
        ''' </summary>
        Public Function GetCAT環境設定(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String, ByVal コースID As System.Nullable(Of Integer)) As CAT環境設定 Implements IxleTia.psService.IService.GetCAT環境設定
            Return MyBase.Channel.GetCAT環境設定(NID, NPWD, スクールID, コースID)
        End Function
        
        ''' <summary>
        ''' Async twin; the same Nullable rule applies to コースID.
        ''' </summary>
        Public Function GetCAT環境設定Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String, ByVal コースID As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CAT環境設定) Implements IxleTia.psService.IService.GetCAT環境設定Async
            Return MyBase.Channel.GetCAT環境設定Async(NID, NPWD, スクールID, コースID)
        End Function
        
        ''' <summary>
        ''' Unfiltered read of all CAT環境設定 records the service returns.
        ''' </summary>
        Public Function GetCAT環境設定All(ByVal NID As String, ByVal NPWD As String) As CAT環境設定() Implements IxleTia.psService.IService.GetCAT環境設定All
            Return MyBase.Channel.GetCAT環境設定All(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Async twin of GetCAT環境設定All.
        ''' </summary>
        Public Function GetCAT環境設定AllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of CAT環境設定()) Implements IxleTia.psService.IService.GetCAT環境設定AllAsync
            Return MyBase.Channel.GetCAT環境設定AllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Sends a whole CAT環境設定 for update; nothing is returned.
        ''' </summary>
        Public Sub UpdateCAT環境設定(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定 As CAT環境設定) Implements IxleTia.psService.IService.UpdateCAT環境設定
            MyBase.Channel.UpdateCAT環境設定(NID, NPWD, CAT環境設定)
        End Sub
        
        ''' <summary>
        ''' Async twin of UpdateCAT環境設定.
        ''' </summary>
        Public Function UpdateCAT環境設定Async(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定 As CAT環境設定) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateCAT環境設定Async
            Return MyBase.Channel.UpdateCAT環境設定Async(NID, NPWD, CAT環境設定)
        End Function
        
        ''' <summary>
        ''' Returns the stored CAT環境設定 as the service built it.
        ''' </summary>
        Public Function AddCAT環境設定(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定 As CAT環境設定) As CAT環境設定 Implements IxleTia.psService.IService.AddCAT環境設定
            Return MyBase.Channel.AddCAT環境設定(NID, NPWD, CAT環境設定)
        End Function
        
        ''' <summary>
        ''' Async twin of AddCAT環境設定.
        ''' </summary>
        Public Function AddCAT環境設定Async(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定 As CAT環境設定) As System.Threading.Tasks.Task(Of CAT環境設定) Implements IxleTia.psService.IService.AddCAT環境設定Async
            Return MyBase.Channel.AddCAT環境設定Async(NID, NPWD, CAT環境設定)
        End Function
        
        ''' <summary>
        ''' Deletes by passing the entire object rather than an ID, so the service reads whichever
        ''' of its members it matches on.
        ''' </summary>
        Public Sub DeleteCAT環境設定(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定 As CAT環境設定) Implements IxleTia.psService.IService.DeleteCAT環境設定
            MyBase.Channel.DeleteCAT環境設定(NID, NPWD, CAT環境設定)
        End Sub
        
        ''' <summary>
        ''' Async twin of DeleteCAT環境設定.
        ''' </summary>
        Public Function DeleteCAT環境設定Async(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定 As CAT環境設定) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCAT環境設定Async
            Return MyBase.Channel.DeleteCAT環境設定Async(NID, NPWD, CAT環境設定)
        End Function
        
        ''' <summary>
        ''' Batch delete taking objects, unlike the ID-array deletes used for 学習計画 and 試験ログ.
        ''' </summary>
        Public Sub DeleteRangeCAT環境設定(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定() As CAT環境設定) Implements IxleTia.psService.IService.DeleteRangeCAT環境設定
            MyBase.Channel.DeleteRangeCAT環境設定(NID, NPWD, CAT環境設定)
        End Sub
        
        ''' <summary>
        ''' Async twin of DeleteRangeCAT環境設定.
        ''' </summary>
        Public Function DeleteRangeCAT環境設定Async(ByVal NID As String, ByVal NPWD As String, ByVal CAT環境設定() As CAT環境設定) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRangeCAT環境設定Async
            Return MyBase.Channel.DeleteRangeCAT環境設定Async(NID, NPWD, CAT環境設定)
        End Function
        
        ''' <summary>
        ''' Per-user 試験ログ read returning an array.
        ''' </summary>
        Public Function Get試験ログ(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer) As 試験ログ() Implements IxleTia.psService.IService.Get試験ログ
            Return MyBase.Channel.Get試験ログ(NID, NPWD, 利用者ID)
        End Function
        
        ''' <summary>
        ''' Async twin of Get試験ログ.
        ''' </summary>
        Public Function Get試験ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer) As System.Threading.Tasks.Task(Of 試験ログ()) Implements IxleTia.psService.IService.Get試験ログAsync
            Return MyBase.Channel.Get試験ログAsync(NID, NPWD, 利用者ID)
        End Function
        
        ''' <summary>
        ''' Course-wide 試験ログ read.
        ''' </summary>
        Public Function Get試験ログByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As 試験ログ() Implements IxleTia.psService.IService.Get試験ログByコースID
            Return MyBase.Channel.Get試験ログByコースID(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Async twin of the course-wide log read.
        ''' </summary>
        Public Function Get試験ログByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As System.Threading.Tasks.Task(Of 試験ログ()) Implements IxleTia.psService.IService.Get試験ログByコースIDAsync
            Return MyBase.Channel.Get試験ログByコースIDAsync(NID, NPWD, コースID)
        End Function
        
        ''' <summary>
        ''' Course-wide read narrowed by a 科目ID array.
        ''' </summary>
        Public Function Get試験ログByコースID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As 試験ログ() Implements IxleTia.psService.IService.Get試験ログByコースID_科目ID
            Return MyBase.Channel.Get試験ログByコースID_科目ID(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin of the course-and-subject log read.
        ''' </summary>
        Public Function Get試験ログByコースID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of 試験ログ()) Implements IxleTia.psService.IService.Get試験ログByコースID_科目IDAsync
            Return MyBase.Channel.Get試験ログByコースID_科目IDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Same independent-array rule as the ポイントサマリー and クリア versions: lengths and pairing are
        ''' not checked here.
        ''' </summary>
        Public Function Get試験ログByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As 試験ログ() Implements IxleTia.psService.IService.Get試験ログByコース利用者ID_科目ID
            Return MyBase.Channel.Get試験ログByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async twin; arrays are passed IDs first, subjects second.
        ''' </summary>
        Public Function Get試験ログByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of 試験ログ()) Implements IxleTia.psService.IService.Get試験ログByコース利用者ID_科目IDAsync
            Return MyBase.Channel.Get試験ログByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Single log insert returning the service's record.
        ''' </summary>
        Public Function Add試験ログ(ByVal NID As String, ByVal NPWD As String, ByVal 試験ログ As 試験ログ) As 試験ログ Implements IxleTia.psService.IService.Add試験ログ
            Return MyBase.Channel.Add試験ログ(NID, NPWD, 試験ログ)
        End Function
        
        ''' <summary>
        ''' Async twin of Add試験ログ.
        ''' </summary>
        Public Function Add試験ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 試験ログ As 試験ログ) As System.Threading.Tasks.Task(Of 試験ログ) Implements IxleTia.psService.IService.Add試験ログAsync
            Return MyBase.Channel.Add試験ログAsync(NID, NPWD, 試験ログ)
        End Function
        
        ''' <summary>
        ''' Deletes by 試験ログ ID array in one request.
        ''' </summary>
        Public Sub Delete試験ログ(ByVal NID As String, ByVal NPWD As String, ByVal 試験ログID() As Integer) Implements IxleTia.psService.IService.Delete試験ログ
            MyBase.Channel.Delete試験ログ(NID, NPWD, 試験ログID)
        End Sub
        
        ''' <summary>
        ''' Async twin of Delete試験ログ.
        ''' </summary>
        Public Function Delete試験ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 試験ログID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete試験ログAsync
            Return MyBase.Channel.Delete試験ログAsync(NID, NPWD, 試験ログID)
        End Function
        
        ''' <summary>
        ''' Selects by explicit CATログID values within one 科目ID and, unlike the other analysis
        ''' queries, has no Skip or Take, so the reply size follows the ID array.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByCATログID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal CATログID() As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析ByCATログID
            Return MyBase.Channel.GetCATログForCATログ分析ByCATログID(NID, NPWD, 科目ID, CATログID)
        End Function
        
        ''' <summary>
        ''' Async twin of the ID-based CATログ query.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByCATログIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal CATログID() As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析ByCATログIDAsync
            Return MyBase.Channel.GetCATログForCATログ分析ByCATログIDAsync(NID, NPWD, 科目ID, CATログID)
        End Function
        
        ''' <summary>
        ''' Skip and Take are forwarded as given with no range check, so zero or negative values
        ''' reach the service unchanged; paging through a large result means repeating the call with
        ''' a growing Skip.
        ''' </summary>
        Public Function GetCATログForCATログ分析(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析
            Return MyBase.Channel.GetCATログForCATログ分析(NID, NPWD, 科目ID, コースID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async twin; Skip and Take behave as in the blocking form.
        ''' </summary>
        Public Function GetCATログForCATログ分析Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析Async
            Return MyBase.Channel.GetCATログForCATログ分析Async(NID, NPWD, 科目ID, コースID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Replaces the コースID array with a single スクールID string, keeping the same paging pair.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByスクールID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析ByスクールID
            Return MyBase.Channel.GetCATログForCATログ分析ByスクールID(NID, NPWD, 科目ID, スクールID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async twin of the school-level analysis query.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByスクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析ByスクールIDAsync
            Return MyBase.Channel.GetCATログForCATログ分析ByスクールIDAsync(NID, NPWD, 科目ID, スクールID, Skip, Take)
        End Function
        
        ''' <summary>
        ''' 集計単位1 and 集計単位2 are both String and positional, so swapping them compiles but sends the
        ''' wrong values.
        ''' </summary>
        Public Function GetCATログForCATログ分析By集計単位(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析By集計単位
            Return MyBase.Channel.GetCATログForCATログ分析By集計単位(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async twin; keep 集計単位1 before 集計単位2 exactly as the contract declares.
        ''' </summary>
        Public Function GetCATログForCATログ分析By集計単位Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析By集計単位Async
            Return MyBase.Channel.GetCATログForCATログ分析By集計単位Async(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Date is a value type, so both 開始日 and 終了日 are always sent; nothing here checks that the
        ''' start precedes the end.
        ''' </summary>
        Public Function GetCATログForCATログ分析_期間指定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析_期間指定
            Return MyBase.Channel.GetCATログForCATログ分析_期間指定(NID, NPWD, 科目ID, コースID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async twin of the period-limited course query.
        ''' </summary>
        Public Function GetCATログForCATログ分析_期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析_期間指定Async
            Return MyBase.Channel.GetCATログForCATログ分析_期間指定Async(NID, NPWD, 科目ID, コースID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' School-level query with the same period pair and paging pair, in the order dates then
        ''' Skip and Take.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByスクールID_期間指定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析ByスクールID_期間指定
            Return MyBase.Channel.GetCATログForCATログ分析ByスクールID_期間指定(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async twin of the period-limited school query.
        ''' </summary>
        Public Function GetCATログForCATログ分析ByスクールID_期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析ByスクールID_期間指定Async
            Return MyBase.Channel.GetCATログForCATログ分析ByスクールID_期間指定Async(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Ten positional parameters, several sharing a type: two Strings for 集計単位, two Dates, two
        ''' Integers for paging, so reordering at a call site fails silently.
        ''' </summary>
        Public Function GetCATログForCATログ分析By集計単位_期間指定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析By集計単位_期間指定
            Return MyBase.Channel.GetCATログForCATログ分析By集計単位_期間指定(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async twin; the full ten-argument order must match the blocking form.
        ''' </summary>
        Public Function GetCATログForCATログ分析By集計単位_期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID As String, ByVal 集計単位1 As String, ByVal 集計単位2 As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCATログ分析By集計単位_期間指定Async
            Return MyBase.Channel.GetCATログForCATログ分析By集計単位_期間指定Async(NID, NPWD, 科目ID, スクールID, 集計単位1, 集計単位2, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Shares the parameter list of GetCATログForCATログ分析 but is bound through Implements to a
        ''' distinct contract operation, so it is a separate request to the service; it still
        ''' returns CATログ records.
        ''' </summary>
        Public Function GetCATログForCATログ分析_削除(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal コースID() As Integer, ByVal Skip As Integer, ByVal Take As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCATログ分析_削除
            Return MyBase.Channel.GetCATログForCATログ分析_削除(NID, NPWD, 科目ID, コースID, Skip, Take)
        End Function
        
    End Class
    
End Namespace
