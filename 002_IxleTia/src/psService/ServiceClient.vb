' Gives callers a typed WCF proxy for the IService contract. ServiceClient inherits ClientBase(Of
' IService) and implements that same interface, and each method passes its arguments, unchanged
' and in order, to the matching member of MyBase.Channel and returns whatever that call returns.
' The class holds no fields and does no validation, so NID and NPWD, the first two parameters of
' every method, must be supplied again on each call. Most operations appear as a blocking form and
' an Async form whose Task comes straight from the channel. ClientBase handles creating, opening
' and faulting the channel, and once that channel has faulted, further calls through the same
' instance fail and a new ServiceClient is needed.
Imports System.ServiceModel


Namespace psService
    
    Partial Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IxleTia.psService.IService)
        Implements IxleTia.psService.IService
        
        ''' <summary>
        ''' Async form. The method has no Async keyword and does not await, so it adds no state
        ''' machine and hands back the channel's Task as is; the CATログ array, or any failure, is
        ''' seen when the caller awaits it. 年 is Nullable(Of Integer), and Nothing reaches the
        ''' channel as Nothing; how the service then bounds the search is not decided here. CATログID
        ''' is an Integer array that is not checked for Nothing or length before forwarding.
        ''' </summary>
        Public Function GetCATログByCATログID_コースID_WithinYearsAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal コースID As String, ByVal CATログID() As Integer, ByVal 年 As System.Nullable(Of Integer)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログByCATログID_コースID_WithinYearsAsync
            ' Arguments are positional and must follow the interface member's order exactly. 科目ID,
            ' Office区分 and コースID are all String, so swapping any two of them would still compile
            ' and silently send the wrong values.
            Return MyBase.Channel.GetCATログByCATログID_コースID_WithinYearsAsync(NID, NPWD, 科目ID, Office区分, コースID, CATログID, 年)
        End Function
        
        ''' <summary>
        ''' Blocking form: the calling thread waits for the service reply before this returns. Here
        ''' コースID is a single Integer while 科目ID is a String array, so one course is queried against
        ''' several 科目ID values in a single round trip.
        ''' </summary>
        Public Function GetCATログByコースID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As CATログ() Implements IxleTia.psService.IService.GetCATログByコースID_科目ID
            Return MyBase.Channel.GetCATログByコースID_科目ID(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Same parameters as the blocking form just above; only the return type differs, Task(Of
        ''' CATログ()) instead of CATログ(). Each form implements its own interface member through its
        ''' Implements clause, so a signature change must be made to both, or the Implements binding
        ''' no longer compiles.
        ''' </summary>
        Public Function GetCATログByコースID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログByコースID_科目IDAsync
            Return MyBase.Channel.GetCATログByコースID_科目IDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Both filters are arrays here, コース利用者ID() of Integer and 科目ID() of String. Neither is
        ''' checked for Nothing or length before forwarding, so an empty array reaches the service
        ''' as an empty array and the service alone decides what that selects.
        ''' </summary>
        Public Function GetCATログByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As CATログ() Implements IxleTia.psService.IService.GetCATログByコース利用者ID_科目ID
            Return MyBase.Channel.GetCATログByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Async partner with identical array parameters; the Task is returned without awaiting, so
        ''' the request is only started by this call.
        ''' </summary>
        Public Function GetCATログByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログByコース利用者ID_科目IDAsync
            Return MyBase.Channel.GetCATログByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' The period is given as two Nullable(Of Date) values, and either may be Nothing and is
        ''' forwarded as such. No ordering check is made, so a startDate later than endDate is sent
        ''' unchanged and the result depends only on the service. Office区分 and スクールID are arrays
        ''' here, while 科目ID stays a single string.
        ''' </summary>
        Public Function GetCATログByスクールID期間指定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分() As String, ByVal スクールID() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As CATログ() Implements IxleTia.psService.IService.GetCATログByスクールID期間指定
            Return MyBase.Channel.GetCATログByスクールID期間指定(NID, NPWD, 科目ID, Office区分, スクールID, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Same seven parameters in the same order as the blocking form. startDate and endDate
        ''' share one type and sit side by side, so transposing them would compile without
        ''' complaint.
        ''' </summary>
        Public Function GetCATログByスクールID期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分() As String, ByVal スクールID() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログByスクールID期間指定Async
            Return MyBase.Channel.GetCATログByスクールID期間指定Async(NID, NPWD, 科目ID, Office区分, スクールID, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Returns the CATログ the channel call yields, not the argument. The argument is passed
        ''' through as given, and nothing here copies the reply back into it, so callers who need
        ''' the stored state should read the returned object.
        ''' </summary>
        Public Function AddCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログ As CATログ) As CATログ Implements IxleTia.psService.IService.AddCATログ
            Return MyBase.Channel.AddCATログ(NID, NPWD, CATログ)
        End Function
        
        ''' <summary>
        ''' Async add: the returned Task(Of CATログ) carries the object sent back by the service once
        ''' awaited.
        ''' </summary>
        Public Function AddCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログ As CATログ) As System.Threading.Tasks.Task(Of CATログ) Implements IxleTia.psService.IService.AddCATログAsync
            Return MyBase.Channel.AddCATログAsync(NID, NPWD, CATログ)
        End Function
        
        ''' <summary>
        ''' A Sub with no return value: success is signalled only by returning without an exception,
        ''' so callers have no confirmation value to inspect.
        ''' </summary>
        Public Sub UpdateCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログ As CATログ) Implements IxleTia.psService.IService.UpdateCATログ
            MyBase.Channel.UpdateCATログ(NID, NPWD, CATログ)
        End Sub
        
        ''' <summary>
        ''' The Async form of an operation with no result returns a plain Task rather than Task(Of
        ''' T); awaiting it yields only completion or an exception.
        ''' </summary>
        Public Function UpdateCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログ As CATログ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateCATログAsync
            Return MyBase.Channel.UpdateCATログAsync(NID, NPWD, CATログ)
        End Function
        
        ''' <summary>
        ''' Sends the whole CATログ array in one call rather than one Update per element. Whether the
        ''' service applies the elements together or one by one is not determined here, and an empty
        ''' or Nothing array is forwarded unchecked.
        ''' </summary>
        Public Sub UpdateRangeCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログ() As CATログ) Implements IxleTia.psService.IService.UpdateRangeCATログ
            MyBase.Channel.UpdateRangeCATログ(NID, NPWD, CATログ)
        End Sub
        
        Public Function UpdateRangeCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログ() As CATログ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateRangeCATログAsync
            Return MyBase.Channel.UpdateRangeCATログAsync(NID, NPWD, CATログ)
        End Function
        
        ''' <summary>
        ''' Identified by CATログID alone, and no object is sent. The single-ID DeleteCATログ,
        ''' DeletePermanentlyCATログ and DeleteCancelCATログ share this exact signature, so calling the
        ''' wrong one compiles cleanly; they differ only in which service operation the channel
        ''' invokes.
        ''' </summary>
        Public Sub DeleteCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログID As Integer) Implements IxleTia.psService.IService.DeleteCATログ
            MyBase.Channel.DeleteCATログ(NID, NPWD, CATログID)
        End Sub
        
        Public Function DeleteCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログID As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCATログAsync
            Return MyBase.Channel.DeleteCATログAsync(NID, NPWD, CATログID)
        End Function
        
        ''' <summary>
        ''' Range forms take the parameter CATログIDc, an Integer array, instead of a single CATログID.
        ''' Duplicate IDs in the array are not removed here and reach the service as given.
        ''' </summary>
        Public Sub DeleteRangeCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログIDc() As Integer) Implements IxleTia.psService.IService.DeleteRangeCATログ
            MyBase.Channel.DeleteRangeCATログ(NID, NPWD, CATログIDc)
        End Sub
        
        Public Function DeleteRangeCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログIDc() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRangeCATログAsync
            Return MyBase.Channel.DeleteRangeCATログAsync(NID, NPWD, CATログIDc)
        End Function
        
        ''' <summary>
        ''' Same shape as DeleteCATログ; only the channel member called differs, and the service
        ''' decides what that difference means for the stored row.
        ''' </summary>
        Public Sub DeletePermanentlyCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログID As Integer) Implements IxleTia.psService.IService.DeletePermanentlyCATログ
            MyBase.Channel.DeletePermanentlyCATログ(NID, NPWD, CATログID)
        End Sub
        
        Public Function DeletePermanentlyCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログID As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeletePermanentlyCATログAsync
            Return MyBase.Channel.DeletePermanentlyCATログAsync(NID, NPWD, CATログID)
        End Function
        
        ''' <summary>
        ''' Array counterpart of DeletePermanentlyCATログ, taking CATログIDc exactly as the other range
        ''' deletes do.
        ''' </summary>
        Public Sub DeleteRangePermanentlyCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログIDc() As Integer) Implements IxleTia.psService.IService.DeleteRangePermanentlyCATログ
            MyBase.Channel.DeleteRangePermanentlyCATログ(NID, NPWD, CATログIDc)
        End Sub
        
        Public Function DeleteRangePermanentlyCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログIDc() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRangePermanentlyCATログAsync
            Return MyBase.Channel.DeleteRangePermanentlyCATログAsync(NID, NPWD, CATログIDc)
        End Function
        
        ''' <summary>
        ''' Single-ID form sharing the DeleteCATログ signature; like the other Subs it returns
        ''' nothing, so the effect can only be confirmed by a later read.
        ''' </summary>
        Public Sub DeleteCancelCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログID As Integer) Implements IxleTia.psService.IService.DeleteCancelCATログ
            MyBase.Channel.DeleteCancelCATログ(NID, NPWD, CATログID)
        End Sub
        
        Public Function DeleteCancelCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログID As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteCancelCATログAsync
            Return MyBase.Channel.DeleteCancelCATログAsync(NID, NPWD, CATログID)
        End Function
        
        ''' <summary>
        ''' Range form with the same CATログIDc array shape as DeleteRangeCATログ and
        ''' DeleteRangePermanentlyCATログ.
        ''' </summary>
        Public Sub DeleteRangeCancelCATログ(ByVal NID As String, ByVal NPWD As String, ByVal CATログIDc() As Integer) Implements IxleTia.psService.IService.DeleteRangeCancelCATログ
            MyBase.Channel.DeleteRangeCancelCATログ(NID, NPWD, CATログIDc)
        End Sub
        
        Public Function DeleteRangeCancelCATログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CATログIDc() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteRangeCancelCATログAsync
            Return MyBase.Channel.DeleteRangeCancelCATログAsync(NID, NPWD, CATログIDc)
        End Function
        
        ''' <summary>
        ''' Returns 学習科目ログ rather than CATログ. Both filters are arrays, 科目ID() of String and 利用者ID()
        ''' of Integer, and both are forwarded as given.
        ''' </summary>
        Public Function Get学習科目ログForCAL分析ツール(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal 利用者ID() As Integer) As 学習科目ログ() Implements IxleTia.psService.IService.Get学習科目ログForCAL分析ツール
            Return MyBase.Channel.Get学習科目ログForCAL分析ツール(NID, NPWD, 科目ID, 利用者ID)
        End Function
        
        Public Function Get学習科目ログForCAL分析ツールAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal 利用者ID() As Integer) As System.Threading.Tasks.Task(Of 学習科目ログ()) Implements IxleTia.psService.IService.Get学習科目ログForCAL分析ツールAsync
            Return MyBase.Channel.Get学習科目ログForCAL分析ツールAsync(NID, NPWD, 科目ID, 利用者ID)
        End Function
        
        ''' <summary>
        ''' Mixes scalar and array filters: a single 科目ID and Office区分 with an array of 利用者ID.
        ''' Compare GetCATログByスクールID期間指定, where Office区分 is an array instead, and keep each shape
        ''' when editing either method.
        ''' </summary>
        Public Function GetCATログForCAL分析ツール(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 利用者ID() As Integer) As CATログ() Implements IxleTia.psService.IService.GetCATログForCAL分析ツール
            Return MyBase.Channel.GetCATログForCAL分析ツール(NID, NPWD, 科目ID, Office区分, 利用者ID)
        End Function
        
        Public Function GetCATログForCAL分析ツールAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal Office区分 As String, ByVal 利用者ID() As Integer) As System.Threading.Tasks.Task(Of CATログ()) Implements IxleTia.psService.IService.GetCATログForCAL分析ツールAsync
            Return MyBase.Channel.GetCATログForCAL分析ツールAsync(NID, NPWD, 科目ID, Office区分, 利用者ID)
        End Function
        
        ''' <summary>
        ''' Returns an Integer and takes the same eight parameters, in the same order, as
        ''' GetCALログForCAL分析ツール, Skip and Take included. 開始日 and 終了日 are plain Date, not Nullable,
        ''' so a value must always be supplied for both.
        ''' </summary>
        Public Function GetCountCALログForCAL分析ツール(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As Integer Implements IxleTia.psService.IService.GetCountCALログForCAL分析ツール
            Return MyBase.Channel.GetCountCALログForCAL分析ツール(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Async form returning Task(Of Integer); the count is available only after the caller
        ''' awaits the Task.
        ''' </summary>
        Public Function GetCountCALログForCAL分析ツールAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetCountCALログForCAL分析ツールAsync
            Return MyBase.Channel.GetCountCALログForCAL分析ツールAsync(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Skip and Take are forwarded untouched; no clamping happens here, so zero or negative
        ''' values reach the service as is. If Skip counts rows to pass over, the third block of 50
        ''' rows would be Skip = (3 - 1) * 50 = 100 with Take = 50.
        ''' </summary>
        Public Function GetCALログForCAL分析ツール(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CALログForCAL分析ツール() Implements IxleTia.psService.IService.GetCALログForCAL分析ツール
            Return MyBase.Channel.GetCALログForCAL分析ツール(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        Public Function GetCALログForCAL分析ツールAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CALログForCAL分析ツール()) Implements IxleTia.psService.IService.GetCALログForCAL分析ツールAsync
            Return MyBase.Channel.GetCALログForCAL分析ツールAsync(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Identical parameters to GetCALログForCAL分析ツール; only the element type of the returned array
        ''' differs, CALログForCAL分析ツール2 instead of CALログForCAL分析ツール.
        ''' </summary>
        Public Function GetCALログForCAL分析ツール2(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As CALログForCAL分析ツール2() Implements IxleTia.psService.IService.GetCALログForCAL分析ツール2
            Return MyBase.Channel.GetCALログForCAL分析ツール2(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        Public Function GetCALログForCAL分析ツール2Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of CALログForCAL分析ツール2()) Implements IxleTia.psService.IService.GetCALログForCAL分析ツール2Async
            Return MyBase.Channel.GetCALログForCAL分析ツール2Async(NID, NPWD, 科目ID, スクールID, 開始日, 終了日, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Returns the CALログ produced by the channel call; the argument passed in is not updated by
        ''' this method.
        ''' </summary>
        Public Function AddCALログ(ByVal NID As String, ByVal NPWD As String, ByVal CALログ As CALログ) As CALログ Implements IxleTia.psService.IService.AddCALログ
            Return MyBase.Channel.AddCALログ(NID, NPWD, CALログ)
        End Function
        
        Public Function AddCALログAsync(ByVal NID As String, ByVal NPWD As String, ByVal CALログ As CALログ) As System.Threading.Tasks.Task(Of CALログ) Implements IxleTia.psService.IService.AddCALログAsync
            Return MyBase.Channel.AddCALログAsync(NID, NPWD, CALログ)
        End Function
        
        ''' <summary>
        ''' The user is identified by a 利用者識別子 object rather than a numeric ID, and it is passed
        ''' whole to the channel together with one 科目ID.
        ''' </summary>
        Public Function GetCALログBy利用者識別子(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 利用者識別子 As 利用者識別子) As CALログ() Implements IxleTia.psService.IService.GetCALログBy利用者識別子
            Return MyBase.Channel.GetCALログBy利用者識別子(NID, NPWD, 科目ID, 利用者識別子)
        End Function
        
        Public Function GetCALログBy利用者識別子Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 利用者識別子 As 利用者識別子) As System.Threading.Tasks.Task(Of CALログ()) Implements IxleTia.psService.IService.GetCALログBy利用者識別子Async
            Return MyBase.Channel.GetCALログBy利用者識別子Async(NID, NPWD, 科目ID, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' Filters by two strings, 事業連合 and 会員生協, and returns an array. Nothing or empty strings
        ''' are not checked here and reach the service unchanged.
        ''' </summary>
        Public Function Get大学生協スタッフ(ByVal NID As String, ByVal NPWD As String, ByVal 事業連合 As String, ByVal 会員生協 As String) As 大学生協スタッフ() Implements IxleTia.psService.IService.Get大学生協スタッフ
            Return MyBase.Channel.Get大学生協スタッフ(NID, NPWD, 事業連合, 会員生協)
        End Function
        
        Public Function Get大学生協スタッフAsync(ByVal NID As String, ByVal NPWD As String, ByVal 事業連合 As String, ByVal 会員生協 As String) As System.Threading.Tasks.Task(Of 大学生協スタッフ()) Implements IxleTia.psService.IService.Get大学生協スタッフAsync
            Return MyBase.Channel.Get大学生協スタッフAsync(NID, NPWD, 事業連合, 会員生協)
        End Function
        
        ''' <summary>
        ''' Returns a single 大学生協スタッフ, not an array. This method adds no handling for a ログインID with
        ''' no match; the outcome in that case comes from the service and channel.
        ''' </summary>
        Public Function Get大学生協スタッフByログインID(ByVal NID As String, ByVal NPWD As String, ByVal ログインID As String) As 大学生協スタッフ Implements IxleTia.psService.IService.Get大学生協スタッフByログインID
            Return MyBase.Channel.Get大学生協スタッフByログインID(NID, NPWD, ログインID)
        End Function
        
        Public Function Get大学生協スタッフByログインIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal ログインID As String) As System.Threading.Tasks.Task(Of 大学生協スタッフ) Implements IxleTia.psService.IService.Get大学生協スタッフByログインIDAsync
            Return MyBase.Channel.Get大学生協スタッフByログインIDAsync(NID, NPWD, ログインID)
        End Function
        
        ''' <summary>
        ''' Add returns the object sent back by the service; the 大学生協スタッフ argument itself is not
        ''' written to here.
        ''' </summary>
        Public Function Add大学生協スタッフ(ByVal NID As String, ByVal NPWD As String, ByVal 大学生協スタッフ As 大学生協スタッフ) As 大学生協スタッフ Implements IxleTia.psService.IService.Add大学生協スタッフ
            Return MyBase.Channel.Add大学生協スタッフ(NID, NPWD, 大学生協スタッフ)
        End Function
        
        Public Function Add大学生協スタッフAsync(ByVal NID As String, ByVal NPWD As String, ByVal 大学生協スタッフ As 大学生協スタッフ) As System.Threading.Tasks.Task(Of 大学生協スタッフ) Implements IxleTia.psService.IService.Add大学生協スタッフAsync
            Return MyBase.Channel.Add大学生協スタッフAsync(NID, NPWD, 大学生協スタッフ)
        End Function
        
        ''' <summary>
        ''' Sends the whole 大学生協スタッフ object; as a Sub it gives no result beyond the absence of an
        ''' exception.
        ''' </summary>
        Public Sub Update大学生協スタッフ(ByVal NID As String, ByVal NPWD As String, ByVal 大学生協スタッフ As 大学生協スタッフ) Implements IxleTia.psService.IService.Update大学生協スタッフ
            MyBase.Channel.Update大学生協スタッフ(NID, NPWD, 大学生協スタッフ)
        End Sub
        
        Public Function Update大学生協スタッフAsync(ByVal NID As String, ByVal NPWD As String, ByVal 大学生協スタッフ As 大学生協スタッフ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update大学生協スタッフAsync
            Return MyBase.Channel.Update大学生協スタッフAsync(NID, NPWD, 大学生協スタッフ)
        End Function
        
        ''' <summary>
        ''' Deletes by an Integer 大学生協スタッフID alone, like the CATログ deletes, rather than by sending
        ''' the object.
        ''' </summary>
        Public Sub Delete大学生協スタッフ(ByVal NID As String, ByVal NPWD As String, ByVal 大学生協スタッフID As Integer) Implements IxleTia.psService.IService.Delete大学生協スタッフ
            MyBase.Channel.Delete大学生協スタッフ(NID, NPWD, 大学生協スタッフID)
        End Sub
        
        Public Function Delete大学生協スタッフAsync(ByVal NID As String, ByVal NPWD As String, ByVal 大学生協スタッフID As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete大学生協スタッフAsync
            Return MyBase.Channel.Delete大学生協スタッフAsync(NID, NPWD, 大学生協スタッフID)
        End Function
        
        ''' <summary>
        ''' Takes a single スクールID. The Range variant below adds an array of 利用者識別子 to that filter,
        ''' and the …2 variant drops スクールID entirely.
        ''' </summary>
        Public Function GetアンケートForCATログ分析(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As アンケート() Implements IxleTia.psService.IService.GetアンケートForCATログ分析
            Return MyBase.Channel.GetアンケートForCATログ分析(NID, NPWD, スクールID)
        End Function
        
        Public Function GetアンケートForCATログ分析Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As System.Threading.Tasks.Task(Of アンケート()) Implements IxleTia.psService.IService.GetアンケートForCATログ分析Async
            Return MyBase.Channel.GetアンケートForCATログ分析Async(NID, NPWD, スクールID)
        End Function
        
        ''' <summary>
        ''' スクールID is a single String while 利用者識別子 is an array of objects, so several users are
        ''' looked up in one round trip.
        ''' </summary>
        Public Function GetRangeアンケートForCATログ分析(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String, ByVal 利用者識別子() As 利用者識別子) As アンケート() Implements IxleTia.psService.IService.GetRangeアンケートForCATログ分析
            Return MyBase.Channel.GetRangeアンケートForCATログ分析(NID, NPWD, スクールID, 利用者識別子)
        End Function
        
        Public Function GetRangeアンケートForCATログ分析Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String, ByVal 利用者識別子() As 利用者識別子) As System.Threading.Tasks.Task(Of アンケート()) Implements IxleTia.psService.IService.GetRangeアンケートForCATログ分析Async
            Return MyBase.Channel.GetRangeアンケートForCATログ分析Async(NID, NPWD, スクールID, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' No スクールID parameter: only the 利用者識別子 array filters the result.
        ''' </summary>
        Public Function GetRangeアンケートForCATログ分析2(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子() As 利用者識別子) As アンケート() Implements IxleTia.psService.IService.GetRangeアンケートForCATログ分析2
            Return MyBase.Channel.GetRangeアンケートForCATログ分析2(NID, NPWD, 利用者識別子)
        End Function
        
        Public Function GetRangeアンケートForCATログ分析2Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子() As 利用者識別子) As System.Threading.Tasks.Task(Of アンケート()) Implements IxleTia.psService.IService.GetRangeアンケートForCATログ分析2Async
            Return MyBase.Channel.GetRangeアンケートForCATログ分析2Async(NID, NPWD, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' Returns one アンケート selected by アンケート区分 and a single 利用者識別子. GetRangeアンケート takes the same
        ''' 区分 with an array of 利用者識別子 and returns an array.
        ''' </summary>
        Public Function Getアンケート(ByVal NID As String, ByVal NPWD As String, ByVal アンケート区分 As String, ByVal 利用者識別子 As 利用者識別子) As アンケート Implements IxleTia.psService.IService.Getアンケート
            Return MyBase.Channel.Getアンケート(NID, NPWD, アンケート区分, 利用者識別子)
        End Function
        
        Public Function GetアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アンケート区分 As String, ByVal 利用者識別子 As 利用者識別子) As System.Threading.Tasks.Task(Of アンケート) Implements IxleTia.psService.IService.GetアンケートAsync
            Return MyBase.Channel.GetアンケートAsync(NID, NPWD, アンケート区分, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' Array form of Getアンケート; the アンケート区分 string applies to every 利用者識別子 in the array.
        ''' </summary>
        Public Function GetRangeアンケート(ByVal NID As String, ByVal NPWD As String, ByVal アンケート区分 As String, ByVal 利用者識別子() As 利用者識別子) As アンケート() Implements IxleTia.psService.IService.GetRangeアンケート
            Return MyBase.Channel.GetRangeアンケート(NID, NPWD, アンケート区分, 利用者識別子)
        End Function
        
        Public Function GetRangeアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アンケート区分 As String, ByVal 利用者識別子() As 利用者識別子) As System.Threading.Tasks.Task(Of アンケート()) Implements IxleTia.psService.IService.GetRangeアンケートAsync
            Return MyBase.Channel.GetRangeアンケートAsync(NID, NPWD, アンケート区分, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' Takes no アンケート区分, only the 利用者識別子; which record counts as the last one is decided by the
        ''' service.
        ''' </summary>
        Public Function Getアンケート_Last(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子 As 利用者識別子) As アンケート Implements IxleTia.psService.IService.Getアンケート_Last
            Return MyBase.Channel.Getアンケート_Last(NID, NPWD, 利用者識別子)
        End Function
        
        Public Function Getアンケート_LastAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子 As 利用者識別子) As System.Threading.Tasks.Task(Of アンケート) Implements IxleTia.psService.IService.Getアンケート_LastAsync
            Return MyBase.Channel.Getアンケート_LastAsync(NID, NPWD, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' Array counterpart of Getアンケート_Last, returning an アンケート array for the given 利用者識別子
        ''' values.
        ''' </summary>
        Public Function GetRangeアンケート_Last(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子() As 利用者識別子) As アンケート() Implements IxleTia.psService.IService.GetRangeアンケート_Last
            Return MyBase.Channel.GetRangeアンケート_Last(NID, NPWD, 利用者識別子)
        End Function
        
        Public Function GetRangeアンケート_LastAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子() As 利用者識別子) As System.Threading.Tasks.Task(Of アンケート()) Implements IxleTia.psService.IService.GetRangeアンケート_LastAsync
            Return MyBase.Channel.GetRangeアンケート_LastAsync(NID, NPWD, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' The returned アンケート comes from the channel call; the argument is forwarded as given and
        ''' left untouched by this method.
        ''' </summary>
        Public Function Addアンケート(ByVal NID As String, ByVal NPWD As String, ByVal アンケート As アンケート) As アンケート Implements IxleTia.psService.IService.Addアンケート
            Return MyBase.Channel.Addアンケート(NID, NPWD, アンケート)
        End Function
        
        Public Function AddアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アンケート As アンケート) As System.Threading.Tasks.Task(Of アンケート) Implements IxleTia.psService.IService.AddアンケートAsync
            Return MyBase.Channel.AddアンケートAsync(NID, NPWD, アンケート)
        End Function
        
        Public Sub Updateアンケート(ByVal NID As String, ByVal NPWD As String, ByVal アンケート As アンケート) Implements IxleTia.psService.IService.Updateアンケート
            MyBase.Channel.Updateアンケート(NID, NPWD, アンケート)
        End Sub
        
        Public Function UpdateアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アンケート As アンケート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateアンケートAsync
            Return MyBase.Channel.UpdateアンケートAsync(NID, NPWD, アンケート)
        End Function
        
        ''' <summary>
        ''' Unlike the CATログ and 大学生協スタッフ deletes, which send only an Integer ID, this one sends the
        ''' whole アンケート object; the same holds for Delete個人情報同意 below.
        ''' </summary>
        Public Sub Deleteアンケート(ByVal NID As String, ByVal NPWD As String, ByVal アンケート As アンケート) Implements IxleTia.psService.IService.Deleteアンケート
            MyBase.Channel.Deleteアンケート(NID, NPWD, アンケート)
        End Sub
        
        Public Function DeleteアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アンケート As アンケート) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteアンケートAsync
            Return MyBase.Channel.DeleteアンケートAsync(NID, NPWD, アンケート)
        End Function
        
        ''' <summary>
        ''' Looks up a single 個人情報同意 by 利用者識別子 and returns one object rather than an array.
        ''' </summary>
        Public Function Get個人情報同意(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子 As 利用者識別子) As 個人情報同意 Implements IxleTia.psService.IService.Get個人情報同意
            Return MyBase.Channel.Get個人情報同意(NID, NPWD, 利用者識別子)
        End Function
        
        Public Function Get個人情報同意Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者識別子 As 利用者識別子) As System.Threading.Tasks.Task(Of 個人情報同意) Implements IxleTia.psService.IService.Get個人情報同意Async
            Return MyBase.Channel.Get個人情報同意Async(NID, NPWD, 利用者識別子)
        End Function
        
        ''' <summary>
        ''' Add returns the 個人情報同意 from the service reply; the argument is not updated here.
        ''' </summary>
        Public Function Add個人情報同意(ByVal NID As String, ByVal NPWD As String, ByVal 個人情報同意 As 個人情報同意) As 個人情報同意 Implements IxleTia.psService.IService.Add個人情報同意
            Return MyBase.Channel.Add個人情報同意(NID, NPWD, 個人情報同意)
        End Function
        
        Public Function Add個人情報同意Async(ByVal NID As String, ByVal NPWD As String, ByVal 個人情報同意 As 個人情報同意) As System.Threading.Tasks.Task(Of 個人情報同意) Implements IxleTia.psService.IService.Add個人情報同意Async
            Return MyBase.Channel.Add個人情報同意Async(NID, NPWD, 個人情報同意)
        End Function
        
        Public Sub Update個人情報同意(ByVal NID As String, ByVal NPWD As String, ByVal 個人情報同意 As 個人情報同意) Implements IxleTia.psService.IService.Update個人情報同意
            MyBase.Channel.Update個人情報同意(NID, NPWD, 個人情報同意)
        End Sub
        
        Public Function Update個人情報同意Async(ByVal NID As String, ByVal NPWD As String, ByVal 個人情報同意 As 個人情報同意) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update個人情報同意Async
            Return MyBase.Channel.Update個人情報同意Async(NID, NPWD, 個人情報同意)
        End Function
        
        ''' <summary>
        ''' Sends the whole 個人情報同意 object, matching the Deleteアンケート shape rather than an ID-based
        ''' delete.
        ''' </summary>
        Public Sub Delete個人情報同意(ByVal NID As String, ByVal NPWD As String, ByVal 個人情報同意 As 個人情報同意) Implements IxleTia.psService.IService.Delete個人情報同意
            MyBase.Channel.Delete個人情報同意(NID, NPWD, 個人情報同意)
        End Sub
        
        Public Function Delete個人情報同意Async(ByVal NID As String, ByVal NPWD As String, ByVal 個人情報同意 As 個人情報同意) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete個人情報同意Async
            Return MyBase.Channel.Delete個人情報同意Async(NID, NPWD, 個人情報同意)
        End Function
        
        ''' <summary>
        ''' Takes only NID and NPWD and returns nothing. The blocking form holds the calling thread
        ''' until the service replies, and the Async form below returns a Task at once instead.
        ''' </summary>
        Public Sub SendRegularMailSupport(ByVal NID As String, ByVal NPWD As String) Implements IxleTia.psService.IService.SendRegularMailSupport
            MyBase.Channel.SendRegularMailSupport(NID, NPWD)
        End Sub
        
        Public Function SendRegularMailSupportAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.SendRegularMailSupportAsync
            Return MyBase.Channel.SendRegularMailSupportAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Takes a Date named UnivarsalTime and an array of CourseID. Callers using named arguments
        ''' must spell it UnivarsalTime here, while CheckRegularMailSupport names its Date parameter
        ''' UniversalTime. This method does not adjust the Date's Kind before forwarding.
        ''' </summary>
        Public Function GetRegularMailSupport(ByVal NID As String, ByVal NPWD As String, ByVal UnivarsalTime As Date, ByVal CourseID() As Integer) As RegularMailSupportData Implements IxleTia.psService.IService.GetRegularMailSupport
            Return MyBase.Channel.GetRegularMailSupport(NID, NPWD, UnivarsalTime, CourseID)
        End Function
        
        Public Function GetRegularMailSupportAsync(ByVal NID As String, ByVal NPWD As String, ByVal UnivarsalTime As Date, ByVal CourseID() As Integer) As System.Threading.Tasks.Task(Of RegularMailSupportData) Implements IxleTia.psService.IService.GetRegularMailSupportAsync
            Return MyBase.Channel.GetRegularMailSupportAsync(NID, NPWD, UnivarsalTime, CourseID)
        End Function
        
        ''' <summary>
        ''' Takes a single Integer CourseID instead of an array and returns a String whose content
        ''' is produced entirely by the service.
        ''' </summary>
        Public Function CheckRegularMailSupport(ByVal NID As String, ByVal NPWD As String, ByVal UniversalTime As Date, ByVal CourseID As Integer) As String Implements IxleTia.psService.IService.CheckRegularMailSupport
            Return MyBase.Channel.CheckRegularMailSupport(NID, NPWD, UniversalTime, CourseID)
        End Function
        
        Public Function CheckRegularMailSupportAsync(ByVal NID As String, ByVal NPWD As String, ByVal UniversalTime As Date, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of String) Implements IxleTia.psService.IService.CheckRegularMailSupportAsync
            Return MyBase.Channel.CheckRegularMailSupportAsync(NID, NPWD, UniversalTime, CourseID)
        End Function
        
        ''' <summary>
        ''' No filter beyond NID and NPWD, so the whole result comes back as one array in a single
        ''' reply.
        ''' </summary>
        Public Function Getスキルチェックアンケート(ByVal NID As String, ByVal NPWD As String) As スキルチェックアンケート() Implements IxleTia.psService.IService.Getスキルチェックアンケート
            Return MyBase.Channel.Getスキルチェックアンケート(NID, NPWD)
        End Function
        
        Public Function GetスキルチェックアンケートAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of スキルチェックアンケート()) Implements IxleTia.psService.IService.GetスキルチェックアンケートAsync
            Return MyBase.Channel.GetスキルチェックアンケートAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Add returns the スキルチェックアンケート from the reply; nothing is copied into the argument.
        ''' </summary>
        Public Function Addスキルチェックアンケート(ByVal NID As String, ByVal NPWD As String, ByVal スキルチェックアンケート As スキルチェックアンケート) As スキルチェックアンケート Implements IxleTia.psService.IService.Addスキルチェックアンケート
            Return MyBase.Channel.Addスキルチェックアンケート(NID, NPWD, スキルチェックアンケート)
        End Function
        
        Public Function AddスキルチェックアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal スキルチェックアンケート As スキルチェックアンケート) As System.Threading.Tasks.Task(Of スキルチェックアンケート) Implements IxleTia.psService.IService.AddスキルチェックアンケートAsync
            Return MyBase.Channel.AddスキルチェックアンケートAsync(NID, NPWD, スキルチェックアンケート)
        End Function
        
        ''' <summary>
        ''' Although named without Range, this takes an Integer array of IDs, so one call carries
        ''' several; a one-element array covers the single case.
        ''' </summary>
        Public Sub Deleteスキルチェックアンケート(ByVal NID As String, ByVal NPWD As String, ByVal スキルチェックアンケートID() As Integer) Implements IxleTia.psService.IService.Deleteスキルチェックアンケート
            MyBase.Channel.Deleteスキルチェックアンケート(NID, NPWD, スキルチェックアンケートID)
        End Sub
        
        Public Function DeleteスキルチェックアンケートAsync(ByVal NID As String, ByVal NPWD As String, ByVal スキルチェックアンケートID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteスキルチェックアンケートAsync
            Return MyBase.Channel.DeleteスキルチェックアンケートAsync(NID, NPWD, スキルチェックアンケートID)
        End Function
        
        ''' <summary>
        ''' Returns the アクセス array for one SchoolID string, with no status filter.
        ''' </summary>
        Public Function Getアクセス(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As アクセス() Implements IxleTia.psService.IService.Getアクセス
            Return MyBase.Channel.Getアクセス(NID, NPWD, SchoolID)
        End Function
        
        Public Function GetアクセスAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスAsync
            Return MyBase.Channel.GetアクセスAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Status is a String array, and its values are forwarded as given, without trimming or
        ''' case changes.
        ''' </summary>
        Public Function GetアクセスByStatus(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Status() As String) As アクセス() Implements IxleTia.psService.IService.GetアクセスByStatus
            Return MyBase.Channel.GetアクセスByStatus(NID, NPWD, SchoolID, Status)
        End Function
        
        Public Function GetアクセスByStatusAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Status() As String) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスByStatusAsync
            Return MyBase.Channel.GetアクセスByStatusAsync(NID, NPWD, SchoolID, Status)
        End Function
        
        ''' <summary>
        ''' The All variants drop the SchoolID parameter and keep the remaining parameters in the
        ''' same order.
        ''' </summary>
        Public Function GetアクセスAllByStatus(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String) As アクセス() Implements IxleTia.psService.IService.GetアクセスAllByStatus
            Return MyBase.Channel.GetアクセスAllByStatus(NID, NPWD, Status)
        End Function
        
        Public Function GetアクセスAllByStatusAsync(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスAllByStatusAsync
            Return MyBase.Channel.GetアクセスAllByStatusAsync(NID, NPWD, Status)
        End Function
        
        ''' <summary>
        ''' Skip and Take come after Status as the last two parameters. Both are Integer and
        ''' adjacent, so transposing them compiles silently.
        ''' </summary>
        Public Function GetアクセスByStatusSkipTake(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer) As アクセス() Implements IxleTia.psService.IService.GetアクセスByStatusSkipTake
            Return MyBase.Channel.GetアクセスByStatusSkipTake(NID, NPWD, SchoolID, Status, Skip, Take)
        End Function
        
        Public Function GetアクセスByStatusSkipTakeAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスByStatusSkipTakeAsync
            Return MyBase.Channel.GetアクセスByStatusSkipTakeAsync(NID, NPWD, SchoolID, Status, Skip, Take)
        End Function
        
        ''' <summary>
        ''' All form of the paged query, with no SchoolID; Skip and Take are forwarded without range
        ''' checks.
        ''' </summary>
        Public Function GetアクセスAllByStatusSkipTake(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer) As アクセス() Implements IxleTia.psService.IService.GetアクセスAllByStatusSkipTake
            Return MyBase.Channel.GetアクセスAllByStatusSkipTake(NID, NPWD, Status, Skip, Take)
        End Function
        
        Public Function GetアクセスAllByStatusSkipTakeAsync(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスAllByStatusSkipTakeAsync
            Return MyBase.Channel.GetアクセスAllByStatusSkipTakeAsync(NID, NPWD, Status, Skip, Take)
        End Function
        
        ''' <summary>
        ''' Returns an Integer for the same SchoolID and Status filter as GetアクセスByStatus, with no
        ''' Skip or Take.
        ''' </summary>
        Public Function GetアクセスByStatusCount(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Status() As String) As Integer Implements IxleTia.psService.IService.GetアクセスByStatusCount
            Return MyBase.Channel.GetアクセスByStatusCount(NID, NPWD, SchoolID, Status)
        End Function
        
        Public Function GetアクセスByStatusCountAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Status() As String) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetアクセスByStatusCountAsync
            Return MyBase.Channel.GetアクセスByStatusCountAsync(NID, NPWD, SchoolID, Status)
        End Function
        
        ''' <summary>
        ''' All form of the count; the only filter is the Status array.
        ''' </summary>
        Public Function GetアクセスAllByStatusCount(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String) As Integer Implements IxleTia.psService.IService.GetアクセスAllByStatusCount
            Return MyBase.Channel.GetアクセスAllByStatusCount(NID, NPWD, Status)
        End Function
        
        Public Function GetアクセスAllByStatusCountAsync(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetアクセスAllByStatusCountAsync
            Return MyBase.Channel.GetアクセスAllByStatusCountAsync(NID, NPWD, Status)
        End Function
        
        ''' <summary>
        ''' The 期間指定 variants take SchoolsID as an array, where the non-period ones take a single
        ''' SchoolID string, and add Nullable startDate and endDate at the end of the list.
        ''' </summary>
        Public Function GetアクセスByStatus期間指定(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As アクセス() Implements IxleTia.psService.IService.GetアクセスByStatus期間指定
            Return MyBase.Channel.GetアクセスByStatus期間指定(NID, NPWD, SchoolsID, Status, startDate, endDate)
        End Function
        
        Public Function GetアクセスByStatus期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスByStatus期間指定Async
            Return MyBase.Channel.GetアクセスByStatus期間指定Async(NID, NPWD, SchoolsID, Status, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' All form with a period: Status plus two Nullable dates, each forwarded as Nothing when
        ''' absent.
        ''' </summary>
        Public Function GetアクセスAllByStatus期間指定(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As アクセス() Implements IxleTia.psService.IService.GetアクセスAllByStatus期間指定
            Return MyBase.Channel.GetアクセスAllByStatus期間指定(NID, NPWD, Status, startDate, endDate)
        End Function
        
        Public Function GetアクセスAllByStatus期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスAllByStatus期間指定Async
            Return MyBase.Channel.GetアクセスAllByStatus期間指定Async(NID, NPWD, Status, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Parameter order is SchoolsID, Status, Skip, Take, startDate, endDate, so paging comes
        ''' before the period in this variant.
        ''' </summary>
        Public Function GetアクセスByStatusSkipTake期間指定(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As アクセス() Implements IxleTia.psService.IService.GetアクセスByStatusSkipTake期間指定
            Return MyBase.Channel.GetアクセスByStatusSkipTake期間指定(NID, NPWD, SchoolsID, Status, Skip, Take, startDate, endDate)
        End Function
        
        Public Function GetアクセスByStatusSkipTake期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスByStatusSkipTake期間指定Async
            Return MyBase.Channel.GetアクセスByStatusSkipTake期間指定Async(NID, NPWD, SchoolsID, Status, Skip, Take, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' All form of the paged period query; the same order minus SchoolsID.
        ''' </summary>
        Public Function GetアクセスAllByStatusSkipTake期間指定(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As アクセス() Implements IxleTia.psService.IService.GetアクセスAllByStatusSkipTake期間指定
            Return MyBase.Channel.GetアクセスAllByStatusSkipTake期間指定(NID, NPWD, Status, Skip, Take, startDate, endDate)
        End Function
        
        Public Function GetアクセスAllByStatusSkipTake期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal Skip As Integer, ByVal Take As Integer, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of アクセス()) Implements IxleTia.psService.IService.GetアクセスAllByStatusSkipTake期間指定Async
            Return MyBase.Channel.GetアクセスAllByStatusSkipTake期間指定Async(NID, NPWD, Status, Skip, Take, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Count with a period; it takes the same filters as GetアクセスByStatus期間指定 but returns an
        ''' Integer instead of the rows.
        ''' </summary>
        Public Function GetアクセスByStatusCount期間指定(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As Integer Implements IxleTia.psService.IService.GetアクセスByStatusCount期間指定
            Return MyBase.Channel.GetアクセスByStatusCount期間指定(NID, NPWD, SchoolsID, Status, startDate, endDate)
        End Function
        
        Public Function GetアクセスByStatusCount期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolsID() As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetアクセスByStatusCount期間指定Async
            Return MyBase.Channel.GetアクセスByStatusCount期間指定Async(NID, NPWD, SchoolsID, Status, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' All form of the period count, filtered by Status and the two Nullable dates only.
        ''' </summary>
        Public Function GetアクセスAllByStatusCount期間指定(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As Integer Implements IxleTia.psService.IService.GetアクセスAllByStatusCount期間指定
            Return MyBase.Channel.GetアクセスAllByStatusCount期間指定(NID, NPWD, Status, startDate, endDate)
        End Function
        
        Public Function GetアクセスAllByStatusCount期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal Status() As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of Integer) Implements IxleTia.psService.IService.GetアクセスAllByStatusCount期間指定Async
            Return MyBase.Channel.GetアクセスAllByStatusCount期間指定Async(NID, NPWD, Status, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Sends an アクセス object and returns an アクセス from the service. Whatever the service reports
        ''' back is in the returned object, since nothing here writes into Access.
        ''' </summary>
        Public Function アクセスログイン(ByVal NID As String, ByVal NPWD As String, ByVal Access As アクセス) As アクセス Implements IxleTia.psService.IService.アクセスログイン
            Return MyBase.Channel.アクセスログイン(NID, NPWD, Access)
        End Function
        
        Public Function アクセスログインAsync(ByVal NID As String, ByVal NPWD As String, ByVal Access As アクセス) As System.Threading.Tasks.Task(Of アクセス) Implements IxleTia.psService.IService.アクセスログインAsync
            Return MyBase.Channel.アクセスログインAsync(NID, NPWD, Access)
        End Function
        
        ''' <summary>
        ''' Takes only an Integer AccessID, yet returns a full アクセス object produced by the service.
        ''' </summary>
        Public Function アクセスログアウト(ByVal NID As String, ByVal NPWD As String, ByVal AccessID As Integer) As アクセス Implements IxleTia.psService.IService.アクセスログアウト
            Return MyBase.Channel.アクセスログアウト(NID, NPWD, AccessID)
        End Function
        
        Public Function アクセスログアウトAsync(ByVal NID As String, ByVal NPWD As String, ByVal AccessID As Integer) As System.Threading.Tasks.Task(Of アクセス) Implements IxleTia.psService.IService.アクセスログアウトAsync
            Return MyBase.Channel.アクセスログアウトAsync(NID, NPWD, AccessID)
        End Function
        
        ''' <summary>
        ''' Takes an Integer array of AccessID; duplicates and empty arrays are forwarded without
        ''' checks.
        ''' </summary>
        Public Sub Deleteアクセス(ByVal NID As String, ByVal NPWD As String, ByVal AccessID() As Integer) Implements IxleTia.psService.IService.Deleteアクセス
            MyBase.Channel.Deleteアクセス(NID, NPWD, AccessID)
        End Sub
        
        Public Function DeleteアクセスAsync(ByVal NID As String, ByVal NPWD As String, ByVal AccessID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteアクセスAsync
            Return MyBase.Channel.DeleteアクセスAsync(NID, NPWD, AccessID)
        End Function
        
        ''' <summary>
        ''' Scoped by a single SchoolID string rather than by IDs. The service decides which rows
        ''' are affected, and this Sub reports no count.
        ''' </summary>
        Public Sub DeleteアクセスBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) Implements IxleTia.psService.IService.DeleteアクセスBySchoolID
            MyBase.Channel.DeleteアクセスBySchoolID(NID, NPWD, SchoolID)
        End Sub
        
        Public Function DeleteアクセスBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteアクセスBySchoolIDAsync
            Return MyBase.Channel.DeleteアクセスBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' Same shape as Deleteアクセス, an Integer array of AccessID; the two differ only in which
        ''' channel member is invoked.
        ''' </summary>
        Public Sub Cleanupアクセス(ByVal NID As String, ByVal NPWD As String, ByVal AccessID() As Integer) Implements IxleTia.psService.IService.Cleanupアクセス
            MyBase.Channel.Cleanupアクセス(NID, NPWD, AccessID)
        End Sub
        
        Public Function CleanupアクセスAsync(ByVal NID As String, ByVal NPWD As String, ByVal AccessID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.CleanupアクセスAsync
            Return MyBase.Channel.CleanupアクセスAsync(NID, NPWD, AccessID)
        End Function
        
        ''' <summary>
        ''' Takes an Integer IntervalHours and returns a String from the service. No range check is
        ''' made here, so zero or negative hours are forwarded unchanged.
        ''' </summary>
        Public Function AutoCleanupアクセス(ByVal NID As String, ByVal NPWD As String, ByVal IntervalHours As Integer) As String Implements IxleTia.psService.IService.AutoCleanupアクセス
            Return MyBase.Channel.AutoCleanupアクセス(NID, NPWD, IntervalHours)
        End Function
        
        Public Function AutoCleanupアクセスAsync(ByVal NID As String, ByVal NPWD As String, ByVal IntervalHours As Integer) As System.Threading.Tasks.Task(Of String) Implements IxleTia.psService.IService.AutoCleanupアクセスAsync
            Return MyBase.Channel.AutoCleanupアクセスAsync(NID, NPWD, IntervalHours)
        End Function
        
        ''' <summary>
        ''' Takes no filter beyond NID and NPWD and returns every グループ the service sends back in one
        ''' array.
        ''' </summary>
        Public Function GetグループAll(ByVal NID As String, ByVal NPWD As String) As グループ() Implements IxleTia.psService.IService.GetグループAll
            Return MyBase.Channel.GetグループAll(NID, NPWD)
        End Function
        
        Public Function GetグループAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of グループ()) Implements IxleTia.psService.IService.GetグループAllAsync
            Return MyBase.Channel.GetグループAllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Narrows GetグループAll by a single スクールID string, which is forwarded without checks.
        ''' </summary>
        Public Function Getグループ(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As グループ() Implements IxleTia.psService.IService.Getグループ
            Return MyBase.Channel.Getグループ(NID, NPWD, スクールID)
        End Function
        
        Public Function GetグループAsync(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As System.Threading.Tasks.Task(Of グループ()) Implements IxleTia.psService.IService.GetグループAsync
            Return MyBase.Channel.GetグループAsync(NID, NPWD, スクールID)
        End Function
        
        ''' <summary>
        ''' Filters by an Integer 管理者ID. Like every method in this class it keeps no cache, so each
        ''' call goes to the channel again.
        ''' </summary>
        Public Function GetグループBy管理者ID(ByVal NID As String, ByVal NPWD As String, ByVal 管理者ID As Integer) As グループ() Implements IxleTia.psService.IService.GetグループBy管理者ID
            Return MyBase.Channel.GetグループBy管理者ID(NID, NPWD, 管理者ID)
        End Function
    End Class
End Namespace
