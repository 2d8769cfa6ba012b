Option Strict On
Option Explicit On


Namespace psService
    
    Partial Public Class ServiceClient
        Inherits System.ServiceModel.ClientBase(Of IxleTia.psService.IService)
        Implements IxleTia.psService.IService
        
        ''' <summary>
        ''' Each member passes its arguments straight to MyBase.Channel, the proxy that ClientBase
        ''' builds for IService. The first call opens the client if it is not open yet. This class
        ''' adds no checks on IDs, dates, arrays or Nothing, so whatever the caller passes is what
        ''' goes into the request.
        ''' </summary>
        Public Function GetグループBy管理者IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 管理者ID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.グループ()) Implements IxleTia.psService.IService.GetグループBy管理者IDAsync
            Return MyBase.Channel.GetグループBy管理者IDAsync(NID, NPWD, 管理者ID)
        End Function
        
        ''' <summary>
        ''' The blocking forms hold the calling thread until the reply arrives or the binding's send
        ''' timeout expires. Called from a form's event handler, they freeze the window for that
        ''' time.
        ''' </summary>
        Public Sub Updateグループ(ByVal NID As String, ByVal NPWD As String, ByVal グループ As IxleTia.psService.グループ) Implements IxleTia.psService.IService.Updateグループ
            ' The Sub hands nothing back, so a caller that needs the stored グループ afterwards must
            ' read it again with a separate Get call. NID and NPWD are both String and lead the
            ' signatures here, so swapping them still compiles; named arguments such as NID:= and
            ' NPWD:= keep them in place.
            MyBase.Channel.Updateグループ(NID, NPWD, グループ)
        End Sub
        
        ''' <summary>
        ''' The Task carries no value, and awaiting it only shows whether the call ended in an
        ''' exception. When it is awaited on a form's thread, the code after Await resumes on that
        ''' thread by default, so controls can be touched there.
        ''' </summary>
        Public Function UpdateグループAsync(ByVal NID As String, ByVal NPWD As String, ByVal グループ As IxleTia.psService.グループ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateグループAsync
            ' After a TimeoutException or CommunicationException, the client can be left in the
            ' Faulted state, where further calls on this instance fail. Check State before reusing
            ' the instance after such an error.
            Return MyBase.Channel.UpdateグループAsync(NID, NPWD, グループ)
        End Function
        
        ''' <summary>
        ''' The returned グループ is read from the reply message. The argument passed in is not updated
        ''' by the call, so read any value the service assigns from the result.
        ''' </summary>
        Public Function Addグループ(ByVal NID As String, ByVal NPWD As String, ByVal グループ As IxleTia.psService.グループ) As IxleTia.psService.グループ Implements IxleTia.psService.IService.Addグループ
            ' The returned グループ is a new instance built from the reply, so comparing it with the
            ' argument by reference gives False even when every field matches.
            Return MyBase.Channel.Addグループ(NID, NPWD, グループ)
        End Function
        
        ''' <summary>
        ''' Awaiting gives a グループ built from the reply, the same way Addグループ does. Until the Task
        ''' completes, there is no returned instance to read values from.
        ''' </summary>
        Public Function AddグループAsync(ByVal NID As String, ByVal NPWD As String, ByVal グループ As IxleTia.psService.グループ) As System.Threading.Tasks.Task(Of IxleTia.psService.グループ) Implements IxleTia.psService.IService.AddグループAsync
            Return MyBase.Channel.AddグループAsync(NID, NPWD, グループ)
        End Function
        
        ''' <summary>
        ''' All IDs go in one request as a single array. An empty array, Nothing, or duplicate IDs
        ''' are forwarded as given.
        ''' </summary>
        Public Sub Deleteグループ(ByVal NID As String, ByVal NPWD As String, ByVal グループID() As Integer) Implements IxleTia.psService.IService.Deleteグループ
            ' The array reference is handed on without a copy, and the blocking call has finished
            ' with the request before it returns, so the caller may reuse or clear the array
            ' afterwards.
            MyBase.Channel.Deleteグループ(NID, NPWD, グループID)
        End Sub
        
        ''' <summary>
        ''' This method does not copy the array either, so leaving it unchanged until the Task
        ''' completes keeps the sent contents predictable.
        ''' </summary>
        Public Function DeleteグループAsync(ByVal NID As String, ByVal NPWD As String, ByVal グループID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteグループAsync
            Return MyBase.Channel.DeleteグループAsync(NID, NPWD, グループID)
        End Function
        
        ''' <summary>
        ''' This call takes no filter, so the reply size depends only on what the service returns. A
        ''' reply larger than the binding's maxReceivedMessageSize quota fails the call with a
        ''' CommunicationException.
        ''' </summary>
        Public Function GetグループスクールAll(ByVal NID As String, ByVal NPWD As String) As IxleTia.psService.グループスクール() Implements IxleTia.psService.IService.GetグループスクールAll
            ' GetグループスクールAll and Getグループスクール return the same グループスクール array type, so code that
            ' consumes the result works with either; the latter also sends a グループID.
            Return MyBase.Channel.GetグループスクールAll(NID, NPWD)
        End Function
        
        Public Function GetグループスクールAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of IxleTia.psService.グループスクール()) Implements IxleTia.psService.IService.GetグループスクールAllAsync
            ' Once the Task completes, the whole array is held in memory at once; this method does
            ' not stream items one by one.
            Return MyBase.Channel.GetグループスクールAllAsync(NID, NPWD)
        End Function
        
        Public Function Getグループスクール(ByVal NID As String, ByVal NPWD As String, ByVal グループID As Integer) As IxleTia.psService.グループスクール() Implements IxleTia.psService.IService.Getグループスクール
            ' The グループID is sent as an Integer next to NID and NPWD, and the reply is the same
            ' グループスクール array type that GetグループスクールAll returns.
            Return MyBase.Channel.Getグループスクール(NID, NPWD, グループID)
        End Function
        
        Public Function GetグループスクールAsync(ByVal NID As String, ByVal NPWD As String, ByVal グループID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.グループスクール()) Implements IxleTia.psService.IService.GetグループスクールAsync
            ' A fault raised by the service surfaces as a FaultException when the Task is awaited,
            ' not as an empty array.
            Return MyBase.Channel.GetグループスクールAsync(NID, NPWD, グループID)
        End Function
        
        Public Function Getグループコース(ByVal NID As String, ByVal NPWD As String, ByVal グループID As Integer) As IxleTia.psService.グループコース() Implements IxleTia.psService.IService.Getグループコース
            ' Getグループコース and Getグループポイントサマリー take the same three arguments, so one グループID value
            ' can feed both, and each still costs its own round trip.
            Return MyBase.Channel.Getグループコース(NID, NPWD, グループID)
        End Function
        
        Public Function GetグループコースAsync(ByVal NID As String, ByVal NPWD As String, ByVal グループID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.グループコース()) Implements IxleTia.psService.IService.GetグループコースAsync
            ' The Task's result is the same グループコース array the blocking form returns; only the
            ' waiting differs.
            Return MyBase.Channel.GetグループコースAsync(NID, NPWD, グループID)
        End Function
        
        Public Function Getグループポイントサマリー(ByVal NID As String, ByVal NPWD As String, ByVal グループID As Integer) As IxleTia.psService.グループポイントサマリー() Implements IxleTia.psService.IService.Getグループポイントサマリー
            ' This returns グループポイントサマリー, a different type from the 学習ログポイントサマリー used further down,
            ' so the two summary arrays are not interchangeable.
            Return MyBase.Channel.Getグループポイントサマリー(NID, NPWD, グループID)
        End Function
        
        Public Function GetグループポイントサマリーAsync(ByVal NID As String, ByVal NPWD As String, ByVal グループID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.グループポイントサマリー()) Implements IxleTia.psService.IService.GetグループポイントサマリーAsync
            ' The arguments and result are the same as Getグループポイントサマリー, delivered through the
            ' Task.
            Return MyBase.Channel.GetグループポイントサマリーAsync(NID, NPWD, グループID)
        End Function
        
        ''' <summary>
        ''' Signatures here must keep matching IService for the Implements clauses to compile.
        ''' Message and parameter names on the wire come from the contract interface, not from the
        ''' parameter names in this class.
        ''' </summary>
        Public Function Get講座(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As IxleTia.psService.講座() Implements IxleTia.psService.IService.Get講座
            ' スクールID is a String here, while グループID above is an Integer. Under Option Strict On,
            ' set at the top of this file, a number would need an explicit conversion such as CStr
            ' before it could be passed from code in this file.
            Return MyBase.Channel.Get講座(NID, NPWD, スクールID)
        End Function
        
        Public Function Get講座Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As System.Threading.Tasks.Task(Of IxleTia.psService.講座()) Implements IxleTia.psService.IService.Get講座Async
            ' This takes the same String スクールID as Get講座, and the 講座 array exists only once the
            ' Task has completed.
            Return MyBase.Channel.Get講座Async(NID, NPWD, スクールID)
        End Function
        
        Public Function Add講座(ByVal NID As String, ByVal NPWD As String, ByVal 講座 As IxleTia.psService.講座) As IxleTia.psService.講座 Implements IxleTia.psService.IService.Add講座
            ' Like Addグループ, Add講座 returns a 講座 read from the reply. The object passed in keeps
            ' whatever values it held before the call.
            Return MyBase.Channel.Add講座(NID, NPWD, 講座)
        End Function
        
        Public Function Add講座Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座 As IxleTia.psService.講座) As System.Threading.Tasks.Task(Of IxleTia.psService.講座) Implements IxleTia.psService.IService.Add講座Async
            ' If the Task faults, no 講座 comes back, and the exception is rethrown at the Await.
            Return MyBase.Channel.Add講座Async(NID, NPWD, 講座)
        End Function
        
        Public Sub Update講座(ByVal NID As String, ByVal NPWD As String, ByVal 講座 As IxleTia.psService.講座) Implements IxleTia.psService.IService.Update講座
            ' The whole 講座 object is sent. Because the Sub returns nothing, the caller's own
            ' object is the only local record of what was sent.
            MyBase.Channel.Update講座(NID, NPWD, 講座)
        End Sub
        
        Public Function Update講座Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座 As IxleTia.psService.講座) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update講座Async
            ' A faulted Task that is never awaited or inspected hides the failure, so callers
            ' should await this Task or check it.
            Return MyBase.Channel.Update講座Async(NID, NPWD, 講座)
        End Function
        
        Public Sub Delete講座(ByVal NID As String, ByVal NPWD As String, ByVal 講座ID() As Integer) Implements IxleTia.psService.IService.Delete講座
            ' Delete講座 and Delete単元 share the Integer-array shape, so an ID list built for one
            ' compiles for the other. The types alone do not stop IDs of the wrong kind from being
            ' sent.
            MyBase.Channel.Delete講座(NID, NPWD, 講座ID)
        End Sub
        
        Public Function Delete講座Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座ID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete講座Async
            ' The Integer array is sent as given, and the Task completes without a value.
            Return MyBase.Channel.Delete講座Async(NID, NPWD, 講座ID)
        End Function
        
        Public Function Get単元(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As IxleTia.psService.単元() Implements IxleTia.psService.IService.Get単元
            ' Get単元 mirrors Get講座, with the same NID, NPWD and String スクールID, but it returns a 単元
            ' array.
            Return MyBase.Channel.Get単元(NID, NPWD, スクールID)
        End Function
        
        Public Function Get単元Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As System.Threading.Tasks.Task(Of IxleTia.psService.単元()) Implements IxleTia.psService.IService.Get単元Async
            ' This is the Task form of Get単元 and takes the same String スクールID.
            Return MyBase.Channel.Get単元Async(NID, NPWD, スクールID)
        End Function
        
        Public Function Add単元(ByVal NID As String, ByVal NPWD As String, ByVal 単元 As IxleTia.psService.単元) As IxleTia.psService.単元 Implements IxleTia.psService.IService.Add単元
            ' Add単元 returns the 単元 read from the reply. Later Update単元 calls that rely on values
            ' filled in by that reply should use the returned instance, not the argument.
            Return MyBase.Channel.Add単元(NID, NPWD, 単元)
        End Function
        
        Public Function Add単元Async(ByVal NID As String, ByVal NPWD As String, ByVal 単元 As IxleTia.psService.単元) As System.Threading.Tasks.Task(Of IxleTia.psService.単元) Implements IxleTia.psService.IService.Add単元Async
            ' Awaiting yields the reply's 単元 as a new instance, separate from the argument.
            Return MyBase.Channel.Add単元Async(NID, NPWD, 単元)
        End Function
        
        Public Sub Update単元(ByVal NID As String, ByVal NPWD As String, ByVal 単元 As IxleTia.psService.単元) Implements IxleTia.psService.IService.Update単元
            ' The whole 単元 object is serialized as it stands when the call is made.
            MyBase.Channel.Update単元(NID, NPWD, 単元)
        End Sub
        
        Public Function Update単元Async(ByVal NID As String, ByVal NPWD As String, ByVal 単元 As IxleTia.psService.単元) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update単元Async
            ' Update単元 through a Task; the Task has no result value.
            Return MyBase.Channel.Update単元Async(NID, NPWD, 単元)
        End Function
        
        Public Sub Delete単元(ByVal NID As String, ByVal NPWD As String, ByVal 単元ID() As Integer) Implements IxleTia.psService.IService.Delete単元
            ' The Integer ID array is passed by reference and is not copied here.
            MyBase.Channel.Delete単元(NID, NPWD, 単元ID)
        End Sub
        
        Public Function Delete単元Async(ByVal NID As String, ByVal NPWD As String, ByVal 単元ID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete単元Async
            ' This is the Task form of Delete単元 and takes the same Integer array.
            Return MyBase.Channel.Delete単元Async(NID, NPWD, 単元ID)
        End Function
        
        Public Function Get講座単元(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As IxleTia.psService.講座単元() Implements IxleTia.psService.IService.Get講座単元
            ' Get講座単元 uses the same String スクールID filter as Get講座 and Get単元 and returns 講座単元
            ' records.
            Return MyBase.Channel.Get講座単元(NID, NPWD, スクールID)
        End Function
        
        Public Function Get講座単元Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As System.Threading.Tasks.Task(Of IxleTia.psService.講座単元()) Implements IxleTia.psService.IService.Get講座単元Async
            ' The result is the same 講座単元 array type, delivered through the Task.
            Return MyBase.Channel.Get講座単元Async(NID, NPWD, スクールID)
        End Function
        
        Public Function Add講座単元(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元 As IxleTia.psService.講座単元) As IxleTia.psService.講座単元 Implements IxleTia.psService.IService.Add講座単元
            ' The 講座単元 returned here comes from the reply, so values set there appear on the
            ' result and not on the argument.
            Return MyBase.Channel.Add講座単元(NID, NPWD, 講座単元)
        End Function
        
        Public Function Add講座単元Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元 As IxleTia.psService.講座単元) As System.Threading.Tasks.Task(Of IxleTia.psService.講座単元) Implements IxleTia.psService.IService.Add講座単元Async
            ' Awaiting gives the reply's 講座単元.
            Return MyBase.Channel.Add講座単元Async(NID, NPWD, 講座単元)
        End Function
        
        Public Sub Update講座単元(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元 As IxleTia.psService.講座単元) Implements IxleTia.psService.IService.Update講座単元
            ' The whole 講座単元 object is sent, and nothing comes back.
            MyBase.Channel.Update講座単元(NID, NPWD, 講座単元)
        End Sub
        
        Public Function Update講座単元Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元 As IxleTia.psService.講座単元) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Update講座単元Async
            ' The Task completes without a value once the call ends.
            Return MyBase.Channel.Update講座単元Async(NID, NPWD, 講座単元)
        End Function
        
        ''' <summary>
        ''' Course-unit IDs go as a String array here, unlike the Integer ID arrays of the other
        ''' Delete calls.
        ''' </summary>
        Public Sub Delete講座単元(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元ID() As String) Implements IxleTia.psService.IService.Delete講座単元
            ' Because the parameter is a String array, an Integer array built for Delete講座 or
            ' Delete単元 will not compile here. Converting one would need something like
            ' Array.ConvertAll with CStr.
            MyBase.Channel.Delete講座単元(NID, NPWD, 講座単元ID)
        End Sub
        
        Public Function Delete講座単元Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元ID() As String) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete講座単元Async
            ' This takes the same String ID array as Delete講座単元, sent through the Task form.
            Return MyBase.Channel.Delete講座単元Async(NID, NPWD, 講座単元ID)
        End Function
        
        Public Function Get講座単元利用者(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As IxleTia.psService.講座単元利用者() Implements IxleTia.psService.IService.Get講座単元利用者
            ' Get講座単元利用者 filters by a String スクールID, while Get講座単元利用者By利用者ID below sends an
            ' Integer 利用者ID. Both return the same 講座単元利用者 array type.
            Return MyBase.Channel.Get講座単元利用者(NID, NPWD, スクールID)
        End Function
        
        Public Function Get講座単元利用者Async(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As System.Threading.Tasks.Task(Of IxleTia.psService.講座単元利用者()) Implements IxleTia.psService.IService.Get講座単元利用者Async
            ' This is the Task form of the スクールID read and gives the same array type.
            Return MyBase.Channel.Get講座単元利用者Async(NID, NPWD, スクールID)
        End Function
        
        Public Function Get講座単元利用者By利用者ID(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer) As IxleTia.psService.講座単元利用者() Implements IxleTia.psService.IService.Get講座単元利用者By利用者ID
            ' The 利用者ID goes as an Integer, and the result is still an array of 講座単元利用者.
            Return MyBase.Channel.Get講座単元利用者By利用者ID(NID, NPWD, 利用者ID)
        End Function
        
        Public Function Get講座単元利用者By利用者IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.講座単元利用者()) Implements IxleTia.psService.IService.Get講座単元利用者By利用者IDAsync
            ' Awaiting gives the same array type as Get講座単元利用者By利用者ID.
            Return MyBase.Channel.Get講座単元利用者By利用者IDAsync(NID, NPWD, 利用者ID)
        End Function
        
        Public Function Add講座単元利用者(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元利用者 As IxleTia.psService.講座単元利用者) As IxleTia.psService.講座単元利用者 Implements IxleTia.psService.IService.Add講座単元利用者
            ' One record is sent and one comes back. For many records, AddRange講座単元利用者 below does
            ' the same in a single request.
            Return MyBase.Channel.Add講座単元利用者(NID, NPWD, 講座単元利用者)
        End Function
        
        Public Function Add講座単元利用者Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元利用者 As IxleTia.psService.講座単元利用者) As System.Threading.Tasks.Task(Of IxleTia.psService.講座単元利用者) Implements IxleTia.psService.IService.Add講座単元利用者Async
            ' Awaiting yields the 講座単元利用者 built from the reply.
            Return MyBase.Channel.Add講座単元利用者Async(NID, NPWD, 講座単元利用者)
        End Function
        
        ''' <summary>
        ''' All records go in one request and the reply's array is returned. This saves the round
        ''' trip per record that repeated Add講座単元利用者 calls would cost.
        ''' </summary>
        Public Function AddRange講座単元利用者(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元利用者c() As IxleTia.psService.講座単元利用者) As IxleTia.psService.講座単元利用者() Implements IxleTia.psService.IService.AddRange講座単元利用者
            ' With 100 records, this is one request instead of 100 calls to Add講座単元利用者. The reply
            ' array also arrives as one message, so the client's maxReceivedMessageSize must cover
            ' it.
            Return MyBase.Channel.AddRange講座単元利用者(NID, NPWD, 講座単元利用者c)
        End Function
        
        Public Function AddRange講座単元利用者Async(ByVal NID As String, ByVal NPWD As String, ByVal 講座単元利用者c() As IxleTia.psService.講座単元利用者) As System.Threading.Tasks.Task(Of IxleTia.psService.講座単元利用者()) Implements IxleTia.psService.IService.AddRange講座単元利用者Async
            ' This takes the same array and returns the same array type as AddRange講座単元利用者,
            ' through a Task.
            Return MyBase.Channel.AddRange講座単元利用者Async(NID, NPWD, 講座単元利用者c)
        End Function
        
        ''' <summary>
        ''' This takes UserCondition2, while GetUsersByConditionIsNotBelongToTheCourseEnc2 takes
        ''' UserCondition. These are separate types, so a condition built for one call cannot be
        ''' passed to the other.
        ''' </summary>
        Public Function GetUsersByConditionEnc22(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As IxleTia.psService.UserCondition2) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.GetUsersByConditionEnc22
            ' SchoolID is a String sent beside the condition object. The Condition object is
            ' serialized with whatever values it holds at the moment of the call.
            Return MyBase.Channel.GetUsersByConditionEnc22(NID, NPWD, SchoolID, Condition)
        End Function
        
        Public Function GetUsersByConditionEnc22Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal Condition As IxleTia.psService.UserCondition2) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.GetUsersByConditionEnc22Async
            ' This takes the same UserCondition2 as the blocking form, so a condition built for
            ' one works with the other.
            Return MyBase.Channel.GetUsersByConditionEnc22Async(NID, NPWD, SchoolID, Condition)
        End Function
        
        ''' <summary>
        ''' This takes a single Integer CourseID alongside SchoolID and a UserCondition.
        ''' </summary>
        Public Function GetUsersByConditionIsNotBelongToTheCourseEnc2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As IxleTia.psService.UserCondition) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.GetUsersByConditionIsNotBelongToTheCourseEnc2
            ' The result is a 利用者 array, the same type as GetUsersByConditionEnc22 returns, so
            ' both results can be handled by the same code.
            Return MyBase.Channel.GetUsersByConditionIsNotBelongToTheCourseEnc2(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        Public Function GetUsersByConditionIsNotBelongToTheCourseEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal CourseID As Integer, ByVal Condition As IxleTia.psService.UserCondition) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.GetUsersByConditionIsNotBelongToTheCourseEnc2Async
            ' This takes the same arguments as the blocking form, with the Integer CourseID in
            ' fourth place.
            Return MyBase.Channel.GetUsersByConditionIsNotBelongToTheCourseEnc2Async(NID, NPWD, SchoolID, CourseID, Condition)
        End Function
        
        Public Function GetUsersByCourseIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.GetUsersByCourseIDEnc2
            ' GetUsersByCourseIDEnc2 sends one Integer CourseID, and GetUsersByCourseIDcEnc2 below
            ' sends several in one request.
            Return MyBase.Channel.GetUsersByCourseIDEnc2(NID, NPWD, CourseID)
        End Function
        
        Public Function GetUsersByCourseIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal CourseID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.GetUsersByCourseIDEnc2Async
            ' Awaiting gives the 利用者 array for that single CourseID.
            Return MyBase.Channel.GetUsersByCourseIDEnc2Async(NID, NPWD, CourseID)
        End Function
        
        ''' <summary>
        ''' This takes an Integer array of course IDs, so several courses are read in one request
        ''' instead of one call per CourseID.
        ''' </summary>
        Public Function GetUsersByCourseIDcEnc2(ByVal NID As String, ByVal NPWD As String, ByVal CourseIDc() As Integer) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.GetUsersByCourseIDcEnc2
            ' For CourseIDc = {5, 9}, one message carries both values. The return type is one flat
            ' 利用者 array, so it does not show which user came from which course.
            Return MyBase.Channel.GetUsersByCourseIDcEnc2(NID, NPWD, CourseIDc)
        End Function
        
        Public Function GetUsersByCourseIDcEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal CourseIDc() As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.GetUsersByCourseIDcEnc2Async
            ' This takes the same Integer array as the blocking form and gives the same flat
            ' result.
            Return MyBase.Channel.GetUsersByCourseIDcEnc2Async(NID, NPWD, CourseIDc)
        End Function
        
        Public Function GetUserByUserIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal UserID As Integer) As IxleTia.psService.利用者 Implements IxleTia.psService.IService.GetUserByUserIDEnc2
            ' Unlike the plural forms, this returns a single 利用者. A nil value in the reply arrives
            ' as Nothing, so check the result before reading its members.
            Return MyBase.Channel.GetUserByUserIDEnc2(NID, NPWD, UserID)
        End Function
        
        Public Function GetUserByUserIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal UserID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者) Implements IxleTia.psService.IService.GetUserByUserIDEnc2Async
            ' The awaited result is one 利用者 reference and can likewise be Nothing.
            Return MyBase.Channel.GetUserByUserIDEnc2Async(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' Every user of the school comes back in a single reply, so the binding's message size
        ''' quota limits how large a school this call can serve.
        ''' </summary>
        Public Function GetUsersBySchoolIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.GetUsersBySchoolIDEnc2
            ' The Async form below suits this call when a form must stay responsive while a large
            ' reply is read.
            Return MyBase.Channel.GetUsersBySchoolIDEnc2(NID, NPWD, SchoolID)
        End Function
        
        Public Function GetUsersBySchoolIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.GetUsersBySchoolIDEnc2Async
            ' This takes the same String SchoolID and returns the whole 利用者 array once the Task
            ' completes.
            Return MyBase.Channel.GetUsersBySchoolIDEnc2Async(NID, NPWD, SchoolID)
        End Function
        
        ''' <summary>
        ''' This takes one SchoolID and a String array of login IDs. The array is forwarded
        ''' unchanged, duplicates included.
        ''' </summary>
        Public Function GetUsersByLoginIDEnc2(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal UserLoginID() As String) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.GetUsersByLoginIDEnc2
            ' SchoolID is a single String and UserLoginID is a String array, so the compiler
            ' rejects a swap of the two.
            Return MyBase.Channel.GetUsersByLoginIDEnc2(NID, NPWD, SchoolID, UserLoginID)
        End Function
        
        Public Function GetUsersByLoginIDEnc2Async(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String, ByVal UserLoginID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.GetUsersByLoginIDEnc2Async
            ' The Task form takes the same scalar SchoolID and the same String array of login IDs.
            Return MyBase.Channel.GetUsersByLoginIDEnc2Async(NID, NPWD, SchoolID, UserLoginID)
        End Function
        
        ''' <summary>
        ''' The whole 利用者 array is sent in one request, and no result comes back to show which users
        ''' changed.
        ''' </summary>
        Public Sub UpdateUsers(ByVal NID As String, ByVal NPWD As String, ByVal Users() As IxleTia.psService.利用者) Implements IxleTia.psService.IService.UpdateUsers
            ' Even for a small change, the caller sends full 利用者 objects, and whatever each object
            ' holds is what is serialized.
            MyBase.Channel.UpdateUsers(NID, NPWD, Users)
        End Sub
        
        Public Function UpdateUsersAsync(ByVal NID As String, ByVal NPWD As String, ByVal Users() As IxleTia.psService.利用者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.UpdateUsersAsync
            ' The Task completes without a value, so, as with the blocking form, it gives no
            ' per-user outcome.
            Return MyBase.Channel.UpdateUsersAsync(NID, NPWD, Users)
        End Function
        
        ''' <summary>
        ''' AddUsers returns nothing. Use AddUsersReturn when values set by the service are needed
        ''' afterwards.
        ''' </summary>
        Public Sub AddUsers(ByVal NID As String, ByVal NPWD As String, ByVal Users() As IxleTia.psService.利用者) Implements IxleTia.psService.IService.AddUsers
            ' AddUsers, AddUsersReturn and their Async forms take the same three arguments, so
            ' switching between them changes only what comes back.
            MyBase.Channel.AddUsers(NID, NPWD, Users)
        End Sub
        
        Public Function AddUsersAsync(ByVal NID As String, ByVal NPWD As String, ByVal Users() As IxleTia.psService.利用者) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.AddUsersAsync
            ' The Task carries no value, like AddUsers.
            Return MyBase.Channel.AddUsersAsync(NID, NPWD, Users)
        End Function
        
        ''' <summary>
        ''' This takes the same arguments as AddUsers and hands back the 利用者 array from the reply.
        ''' </summary>
        Public Function AddUsersReturn(ByVal NID As String, ByVal NPWD As String, ByVal Users() As IxleTia.psService.利用者) As IxleTia.psService.利用者() Implements IxleTia.psService.IService.AddUsersReturn
            ' The returned array is read from the reply and holds new 利用者 instances, separate from
            ' the objects in Users.
            Return MyBase.Channel.AddUsersReturn(NID, NPWD, Users)
        End Function
        
        Public Function AddUsersReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal Users() As IxleTia.psService.利用者) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者()) Implements IxleTia.psService.IService.AddUsersReturnAsync
            ' Awaiting gives the reply's 利用者 array, the Task counterpart of AddUsersReturn.
            Return MyBase.Channel.AddUsersReturnAsync(NID, NPWD, Users)
        End Function
        
        Public Sub DeleteUsers(ByVal NID As String, ByVal NPWD As String, ByVal UserID() As Integer) Implements IxleTia.psService.IService.DeleteUsers
            ' DeleteUsers takes Integer user IDs, while GetUsersByLoginIDEnc2 above takes String
            ' login IDs, so the two lists are not interchangeable.
            MyBase.Channel.DeleteUsers(NID, NPWD, UserID)
        End Sub
        
        Public Function DeleteUsersAsync(ByVal NID As String, ByVal NPWD As String, ByVal UserID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.DeleteUsersAsync
            ' This takes the same Integer array as DeleteUsers, sent through the Task.
            Return MyBase.Channel.DeleteUsersAsync(NID, NPWD, UserID)
        End Function
        
        ''' <summary>
        ''' 開始日 and 終了日 are passed as given. This client does not check their order and does not
        ''' strip the time of day.
        ''' </summary>
        Public Function Get利用者管理者登録ログ(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date) As IxleTia.psService.利用者管理者登録ログ() Implements IxleTia.psService.IService.Get利用者管理者登録ログ
            ' Both bounds are Date, so swapping them compiles; named arguments such as 開始日:= and
            ' 終了日:= make the order explicit. A Date's Kind (Local, Utc or Unspecified) affects how
            ' the value is written into the message.
            Return MyBase.Channel.Get利用者管理者登録ログ(NID, NPWD, スクールID, 開始日, 終了日)
        End Function
        
        Public Function Get利用者管理者登録ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String, ByVal 開始日 As Date, ByVal 終了日 As Date) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者管理者登録ログ()) Implements IxleTia.psService.IService.Get利用者管理者登録ログAsync
            ' This takes the same two Date bounds in the same order as the blocking form.
            Return MyBase.Channel.Get利用者管理者登録ログAsync(NID, NPWD, スクールID, 開始日, 終了日)
        End Function
        
        ''' <summary>
        ''' This form takes an array of school IDs instead of one, so several schools are read in a
        ''' single request.
        ''' </summary>
        Public Function Get利用者管理者登録ログByスクールID(ByVal NID As String, ByVal NPWD As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date) As IxleTia.psService.利用者管理者登録ログ() Implements IxleTia.psService.IService.Get利用者管理者登録ログByスクールID
            ' With スクールID = {"A", "B"}, both schools go in one message, and the reply is one flat
            ' 利用者管理者登録ログ array.
            Return MyBase.Channel.Get利用者管理者登録ログByスクールID(NID, NPWD, スクールID, 開始日, 終了日)
        End Function
        
        Public Function Get利用者管理者登録ログByスクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal スクールID() As String, ByVal 開始日 As Date, ByVal 終了日 As Date) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者管理者登録ログ()) Implements IxleTia.psService.IService.Get利用者管理者登録ログByスクールIDAsync
            ' This is the Task form of the multi-school read and takes the same array of school
            ' IDs and the same two Date bounds.
            Return MyBase.Channel.Get利用者管理者登録ログByスクールIDAsync(NID, NPWD, スクールID, 開始日, 終了日)
        End Function
        
        Public Function AddRange利用者管理者登録ログ(ByVal NID As String, ByVal NPWD As String, ByVal 利用者管理者登録ログ() As IxleTia.psService.利用者管理者登録ログ) As IxleTia.psService.利用者管理者登録ログ() Implements IxleTia.psService.IService.AddRange利用者管理者登録ログ
            ' The method returns an array of the same type it sends, read from the reply. Once
            ' values from the service are needed, read that array rather than the input.
            Return MyBase.Channel.AddRange利用者管理者登録ログ(NID, NPWD, 利用者管理者登録ログ)
        End Function
        
        Public Function AddRange利用者管理者登録ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者管理者登録ログ() As IxleTia.psService.利用者管理者登録ログ) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者管理者登録ログ()) Implements IxleTia.psService.IService.AddRange利用者管理者登録ログAsync
            ' Awaiting gives the 利用者管理者登録ログ array from the reply.
            Return MyBase.Channel.AddRange利用者管理者登録ログAsync(NID, NPWD, 利用者管理者登録ログ)
        End Function
        
        ''' <summary>
        ''' Two filters are sent together here: one Integer 利用者ID and a String array of 科目ID.
        ''' </summary>
        Public Function Get利用者科目データ(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As IxleTia.psService.利用者科目データ() Implements IxleTia.psService.IService.Get利用者科目データ
            ' 科目ID is a plain String array here, so repeated values are sent as given, unlike the
            ' Dictionary keys of Set利用者科目データ_問題数.
            Return MyBase.Channel.Get利用者科目データ(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function Get利用者科目データAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者科目データ()) Implements IxleTia.psService.IService.Get利用者科目データAsync
            ' This takes the same Integer 利用者ID and String 科目ID array as the blocking form.
            Return MyBase.Channel.Get利用者科目データAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function Get利用者科目データByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As IxleTia.psService.利用者科目データ() Implements IxleTia.psService.IService.Get利用者科目データByコースID
            ' The four Get利用者科目データ forms differ only in their filters: one 利用者ID, one コースID, an
            ' array of コース利用者ID, or an array of UsersID. All but the UsersID form also take a 科目ID
            ' String array.
            Return MyBase.Channel.Get利用者科目データByコースID(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function Get利用者科目データByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者科目データ()) Implements IxleTia.psService.IService.Get利用者科目データByコースIDAsync
            ' This takes the same Integer コースID and 科目ID array, through a Task.
            Return MyBase.Channel.Get利用者科目データByコースIDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Both filters here are arrays, so several course users and subjects are read in one
        ''' request.
        ''' </summary>
        Public Function Get利用者科目データByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As IxleTia.psService.利用者科目データ() Implements IxleTia.psService.IService.Get利用者科目データByコース利用者ID_科目ID
            ' The Integer array and the String array differ in element type, so a swap of the two
            ' is caught at compile time.
            Return MyBase.Channel.Get利用者科目データByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        Public Function Get利用者科目データByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者科目データ()) Implements IxleTia.psService.IService.Get利用者科目データByコース利用者ID_科目IDAsync
            ' This is the Task form of the two-array read.
            Return MyBase.Channel.Get利用者科目データByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        Public Function Get利用者科目データByUsersID(ByVal NID As String, ByVal NPWD As String, ByVal UsersID() As Integer) As IxleTia.psService.利用者科目データ() Implements IxleTia.psService.IService.Get利用者科目データByUsersID
            ' This is the one form here without a 科目ID filter; it sends only the UsersID array.
            Return MyBase.Channel.Get利用者科目データByUsersID(NID, NPWD, UsersID)
        End Function
        
        Public Function Get利用者科目データByUsersIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal UsersID() As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.利用者科目データ()) Implements IxleTia.psService.IService.Get利用者科目データByUsersIDAsync
            ' Awaiting gives the 利用者科目データ array for the sent UsersID values.
            Return MyBase.Channel.Get利用者科目データByUsersIDAsync(NID, NPWD, UsersID)
        End Function
        
        Public Sub Set利用者科目データ(ByVal NID As String, ByVal NPWD As String, ByVal 利用者科目データ As IxleTia.psService.利用者科目データ) Implements IxleTia.psService.IService.Set利用者科目データ
            ' Set利用者科目データ sends one record, so changing many records takes one call each, unlike
            ' the array-taking Set学習問題ログ.
            MyBase.Channel.Set利用者科目データ(NID, NPWD, 利用者科目データ)
        End Sub
        
        Public Function Set利用者科目データAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者科目データ As IxleTia.psService.利用者科目データ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Set利用者科目データAsync
            ' The Task completes without a value.
            Return MyBase.Channel.Set利用者科目データAsync(NID, NPWD, 利用者科目データ)
        End Function
        
        ''' <summary>
        ''' Keys are 科目ID strings and values are their 問題数. A Dictionary cannot hold the same key
        ''' twice, so each 科目ID is sent at most once per call. A repeated Add with an existing key
        ''' throws ArgumentException before any request is made.
        ''' </summary>
        Public Sub Set利用者科目データ_問題数(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID_問題数c As System.Collections.Generic.Dictionary(Of String, Integer)) Implements IxleTia.psService.IService.Set利用者科目データ_問題数
            ' Assigning through the indexer instead, as in d("A") = 10 then d("A") = 5, replaces
            ' the value without an exception, so only 5 is sent for "A". A Nothing key cannot be
            ' added to the Dictionary at all.
            MyBase.Channel.Set利用者科目データ_問題数(NID, NPWD, 利用者ID, 科目ID_問題数c)
        End Sub
        
        Public Function Set利用者科目データ_問題数Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID_問題数c As System.Collections.Generic.Dictionary(Of String, Integer)) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Set利用者科目データ_問題数Async
            ' This is the Task form and takes the same Integer 利用者ID and Dictionary.
            Return MyBase.Channel.Set利用者科目データ_問題数Async(NID, NPWD, 利用者ID, 科目ID_問題数c)
        End Function
        
        ''' <summary>
        ''' Either bound may be Nothing. It is sent as nil and is not replaced by a default date.
        ''' </summary>
        Public Function Get学習時間データ(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 学習開始時刻From As System.Nullable(Of Date), ByVal 学習開始時刻To As System.Nullable(Of Date)) As IxleTia.psService.学習時間データ() Implements IxleTia.psService.IService.Get学習時間データ
            ' With 学習開始時刻From = Nothing and 学習開始時刻To set, only the upper bound carries a date.
            ' 科目ID is one String, while スクールID is an array.
            Return MyBase.Channel.Get学習時間データ(NID, NPWD, 科目ID, スクールID, 学習開始時刻From, 学習開始時刻To)
        End Function
        
        ''' <summary>
        ''' The same Nothing rule applies to both bounds here; the Task only completes once the
        ''' whole array has been received.
        ''' </summary>
        Public Function Get学習時間データAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal スクールID() As String, ByVal 学習開始時刻From As System.Nullable(Of Date), ByVal 学習開始時刻To As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of IxleTia.psService.学習時間データ()) Implements IxleTia.psService.IService.Get学習時間データAsync
            Return MyBase.Channel.Get学習時間データAsync(NID, NPWD, 科目ID, スクールID, 学習開始時刻From, 学習開始時刻To)
        End Function
        
        ''' <summary>
        ''' This takes one 基準日 and returns only an Integer array.
        ''' </summary>
        Public Function Get最新の学習ログID(ByVal NID As String, ByVal NPWD As String, ByVal 基準日 As Date) As Integer() Implements IxleTia.psService.IService.Get最新の学習ログID
            ' 基準日 is a plain Date, not Nullable, so an unassigned Date variable sends
            ' Date.MinValue rather than nil.
            Return MyBase.Channel.Get最新の学習ログID(NID, NPWD, 基準日)
        End Function
        
        Public Function Get最新の学習ログIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 基準日 As Date) As System.Threading.Tasks.Task(Of Integer()) Implements IxleTia.psService.IService.Get最新の学習ログIDAsync
            ' Awaiting gives a plain Integer array, with no records attached.
            Return MyBase.Channel.Get最新の学習ログIDAsync(NID, NPWD, 基準日)
        End Function
        
        ''' <summary>
        ''' This takes an array of 学習科目ログID values and returns the summaries from one reply.
        ''' </summary>
        Public Function Get学習ログポイントサマリー(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログID() As Integer) As IxleTia.psService.学習ログポイントサマリー() Implements IxleTia.psService.IService.Get学習ログポイントサマリー
            ' The result type matches what 学習ログポイントサマリー_クリア不一致を修正 takes, so an array read here can
            ' be edited and passed to that method.
            Return MyBase.Channel.Get学習ログポイントサマリー(NID, NPWD, 学習科目ログID)
        End Function
        
        Public Function Get学習ログポイントサマリーAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログID() As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.学習ログポイントサマリー()) Implements IxleTia.psService.IService.Get学習ログポイントサマリーAsync
            ' The Task form takes the same Integer array of 学習科目ログID values.
            Return MyBase.Channel.Get学習ログポイントサマリーAsync(NID, NPWD, 学習科目ログID)
        End Function
        
        ''' <summary>
        ''' The whole summary array is sent in one request and nothing is returned, so this call
        ''' cannot show which entries were changed.
        ''' </summary>
        Public Sub 学習ログポイントサマリー_クリア不一致を修正(ByVal NID As String, ByVal NPWD As String, ByVal 学習ログポイントサマリーc() As IxleTia.psService.学習ログポイントサマリー) Implements IxleTia.psService.IService.学習ログポイントサマリー_クリア不一致を修正
            MyBase.Channel.学習ログポイントサマリー_クリア不一致を修正(NID, NPWD, 学習ログポイントサマリーc)
        End Sub
        
        Public Function 学習ログポイントサマリー_クリア不一致を修正Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習ログポイントサマリーc() As IxleTia.psService.学習ログポイントサマリー) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.学習ログポイントサマリー_クリア不一致を修正Async
            ' The Task completes without a value, as with the blocking form.
            Return MyBase.Channel.学習ログポイントサマリー_クリア不一致を修正Async(NID, NPWD, 学習ログポイントサマリーc)
        End Function
        
        Public Function Get学習科目ログByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As IxleTia.psService.学習科目ログ() Implements IxleTia.psService.IService.Get学習科目ログByコースID
            ' The 学習科目ログ reads come in four filter shapes: one コースID; one コースID with a 科目ID array;
            ' a コース利用者ID array with a 科目ID array; and one 利用者ID with a 科目ID array.
            Return MyBase.Channel.Get学習科目ログByコースID(NID, NPWD, コースID)
        End Function
        
        Public Function Get学習科目ログByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.学習科目ログ()) Implements IxleTia.psService.IService.Get学習科目ログByコースIDAsync
            ' Awaiting gives the 学習科目ログ array for that single コースID.
            Return MyBase.Channel.Get学習科目ログByコースIDAsync(NID, NPWD, コースID)
        End Function
        
        Public Function Get学習科目ログByコースID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As IxleTia.psService.学習科目ログ() Implements IxleTia.psService.IService.Get学習科目ログByコースID_科目ID
            ' The single Integer コースID is followed by a 科目ID String array.
            Return MyBase.Channel.Get学習科目ログByコースID_科目ID(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function Get学習科目ログByコースID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習科目ログ()) Implements IxleTia.psService.IService.Get学習科目ログByコースID_科目IDAsync
            ' This is the Task form and takes the same コースID and 科目ID arguments.
            Return MyBase.Channel.Get学習科目ログByコースID_科目IDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function Get学習科目ログByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As IxleTia.psService.学習科目ログ() Implements IxleTia.psService.IService.Get学習科目ログByコース利用者ID_科目ID
            ' Both filters are arrays, an Integer one and a String one, as in the matching
            ' 利用者科目データ and 習熟度 reads.
            Return MyBase.Channel.Get学習科目ログByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        Public Function Get学習科目ログByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習科目ログ()) Implements IxleTia.psService.IService.Get学習科目ログByコース利用者ID_科目IDAsync
            ' This is the Task form of the two-array 学習科目ログ read.
            Return MyBase.Channel.Get学習科目ログByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        Public Function Get学習科目ログBy利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As IxleTia.psService.学習科目ログ() Implements IxleTia.psService.IService.Get学習科目ログBy利用者ID_科目ID
            ' This has the same shape as the ByコースID_科目ID form, an Integer then a String array, so
            ' passing a コースID where a 利用者ID belongs compiles.
            Return MyBase.Channel.Get学習科目ログBy利用者ID_科目ID(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function Get学習科目ログBy利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習科目ログ()) Implements IxleTia.psService.IService.Get学習科目ログBy利用者ID_科目IDAsync
            ' Awaiting gives the 学習科目ログ array for the 利用者ID and 科目ID filters.
            Return MyBase.Channel.Get学習科目ログBy利用者ID_科目IDAsync(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Set学習科目ログ, Set学習科目ログ2 and Set学習科目ログ2Return all send a single 学習科目ログ. Only
        ''' Set学習科目ログ2Return hands a record back from the reply.
        ''' </summary>
        Public Sub Set学習科目ログ(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログ As IxleTia.psService.学習科目ログ) Implements IxleTia.psService.IService.Set学習科目ログ
            MyBase.Channel.Set学習科目ログ(NID, NPWD, 学習科目ログ)
        End Sub
        
        Public Function Set学習科目ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログ As IxleTia.psService.学習科目ログ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Set学習科目ログAsync
            ' The Task completes without a value, so no record comes back.
            Return MyBase.Channel.Set学習科目ログAsync(NID, NPWD, 学習科目ログ)
        End Function
        
        Public Sub Set学習科目ログ2(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログ As IxleTia.psService.学習科目ログ) Implements IxleTia.psService.IService.Set学習科目ログ2
            ' Set学習科目ログ2 has the same signature as Set学習科目ログ, so calls compile with either name,
            ' and the choice decides which contract operation runs.
            MyBase.Channel.Set学習科目ログ2(NID, NPWD, 学習科目ログ)
        End Sub
        
        Public Function Set学習科目ログ2Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログ As IxleTia.psService.学習科目ログ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Set学習科目ログ2Async
            ' The Task form of Set学習科目ログ2 likewise returns no record.
            Return MyBase.Channel.Set学習科目ログ2Async(NID, NPWD, 学習科目ログ)
        End Function
        
        ''' <summary>
        ''' Read any value the service assigns to the log from this result; the argument passed in
        ''' is not updated.
        ''' </summary>
        Public Function Set学習科目ログ2Return(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログ As IxleTia.psService.学習科目ログ) As IxleTia.psService.学習科目ログ Implements IxleTia.psService.IService.Set学習科目ログ2Return
            Return MyBase.Channel.Set学習科目ログ2Return(NID, NPWD, 学習科目ログ)
        End Function
        
        Public Function Set学習科目ログ2ReturnAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習科目ログ As IxleTia.psService.学習科目ログ) As System.Threading.Tasks.Task(Of IxleTia.psService.学習科目ログ) Implements IxleTia.psService.IService.Set学習科目ログ2ReturnAsync
            ' Awaiting yields the 学習科目ログ built from the reply.
            Return MyBase.Channel.Set学習科目ログ2ReturnAsync(NID, NPWD, 学習科目ログ)
        End Function
        
        ''' <summary>
        ''' The Integer array forwarded here is 利用者ID values, not log IDs.
        ''' </summary>
        Public Sub Delete学習科目ログ(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID() As Integer) Implements IxleTia.psService.IService.Delete学習科目ログ
            ' An Integer array of log IDs would also compile here, so the parameter name is the
            ' only guide to what the values mean.
            MyBase.Channel.Delete学習科目ログ(NID, NPWD, 利用者ID)
        End Sub
        
        Public Function Delete学習科目ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete学習科目ログAsync
            ' The Task form takes the same 利用者ID array.
            Return MyBase.Channel.Delete学習科目ログAsync(NID, NPWD, 利用者ID)
        End Function
        
        Public Function Get学習問題ログByスクールID(ByVal NID As String, ByVal NPWD As String, ByVal スクールID() As String) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログByスクールID
            ' Get学習問題ログByスクールID takes a String array of school IDs, while the コースID forms below
            ' take a single Integer.
            Return MyBase.Channel.Get学習問題ログByスクールID(NID, NPWD, スクールID)
        End Function
        
        Public Function Get学習問題ログByスクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal スクールID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログByスクールIDAsync
            ' Awaiting gives one flat 学習問題ログ array for all the sent school IDs.
            Return MyBase.Channel.Get学習問題ログByスクールIDAsync(NID, NPWD, スクールID)
        End Function
        
        Public Function Get学習問題ログByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログByコースID
            ' One Integer コースID with no 科目ID filter.
            Return MyBase.Channel.Get学習問題ログByコースID(NID, NPWD, コースID)
        End Function
        
        Public Function Get学習問題ログByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログByコースIDAsync
            ' This is the Task form of the single-コースID read.
            Return MyBase.Channel.Get学習問題ログByコースIDAsync(NID, NPWD, コースID)
        End Function
        
        Public Function Get学習問題ログByコースID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログByコースID_科目ID
            ' Most of the 学習科目ログ filter shapes recur here for 学習問題ログ, with the same argument
            ' order.
            Return MyBase.Channel.Get学習問題ログByコースID_科目ID(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function Get学習問題ログByコースID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログByコースID_科目IDAsync
            ' This takes the same コースID and 科目ID array, through a Task.
            Return MyBase.Channel.Get学習問題ログByコースID_科目IDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function Get学習問題ログByコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログByコース利用者ID_科目ID
            ' The コース利用者ID Integer array comes first, then the 科目ID String array.
            Return MyBase.Channel.Get学習問題ログByコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        Public Function Get学習問題ログByコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログByコース利用者ID_科目IDAsync
            ' This is the Task form of the two-array 学習問題ログ read.
            Return MyBase.Channel.Get学習問題ログByコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' This sends an array of 学習問題ログ in one request, while Set学習科目ログ sends a single record.
        ''' </summary>
        Public Sub Set学習問題ログ(ByVal NID As String, ByVal NPWD As String, ByVal 学習問題ログc() As IxleTia.psService.学習問題ログ) Implements IxleTia.psService.IService.Set学習問題ログ
            MyBase.Channel.Set学習問題ログ(NID, NPWD, 学習問題ログc)
        End Sub
        
        Public Function Set学習問題ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習問題ログc() As IxleTia.psService.学習問題ログ) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Set学習問題ログAsync
            ' The Task completes without a value once the whole array has been sent.
            Return MyBase.Channel.Set学習問題ログAsync(NID, NPWD, 学習問題ログc)
        End Function
        
        ''' <summary>
        ''' Like Delete学習科目ログ, this takes an array of 利用者ID values rather than log IDs.
        ''' </summary>
        Public Sub Delete学習問題ログ(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID() As Integer) Implements IxleTia.psService.IService.Delete学習問題ログ
            MyBase.Channel.Delete学習問題ログ(NID, NPWD, 利用者ID)
        End Sub
        
        Public Function Delete学習問題ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID() As Integer) As System.Threading.Tasks.Task Implements IxleTia.psService.IService.Delete学習問題ログAsync
            ' The Task form takes the same 利用者ID array as Delete学習問題ログ.
            Return MyBase.Channel.Delete学習問題ログAsync(NID, NPWD, 利用者ID)
        End Function
        
        Public Function Get学習問題ログ_解説数0判定数1(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal スクールID() As String) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログ_解説数0判定数1
            ' The three reads that end this group take 科目ID and then スクールID, both String arrays,
            ' so passing them in the wrong order compiles and sends the filters swapped. Named
            ' arguments keep them in place.
            Return MyBase.Channel.Get学習問題ログ_解説数0判定数1(NID, NPWD, 科目ID, スクールID)
        End Function
        
        Public Function Get学習問題ログ_解説数0判定数1Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal スクールID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログ_解説数0判定数1Async
            ' This takes the same two String arrays, in the same order, through a Task.
            Return MyBase.Channel.Get学習問題ログ_解説数0判定数1Async(NID, NPWD, 科目ID, スクールID)
        End Function
        
        Public Function Get学習問題ログ_解説数0誤答数0(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal スクールID() As String) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログ_解説数0誤答数0
            ' This has the same signature shape as the 解説数0判定数1 read, so only the method name
            ' decides which operation runs.
            Return MyBase.Channel.Get学習問題ログ_解説数0誤答数0(NID, NPWD, 科目ID, スクールID)
        End Function
        
        Public Function Get学習問題ログ_解説数0誤答数0Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal スクールID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログ_解説数0誤答数0Async
            ' The Task form keeps the 科目ID-then-スクールID order.
            Return MyBase.Channel.Get学習問題ログ_解説数0誤答数0Async(NID, NPWD, 科目ID, スクールID)
        End Function
        
        Public Function Get学習問題ログ_科目ID_スクールID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal スクールID() As String) As IxleTia.psService.学習問題ログ() Implements IxleTia.psService.IService.Get学習問題ログ_科目ID_スクールID
            ' This is the third read with the same two String arrays.
            Return MyBase.Channel.Get学習問題ログ_科目ID_スクールID(NID, NPWD, 科目ID, スクールID)
        End Function
        
        Public Function Get学習問題ログ_科目ID_スクールIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String, ByVal スクールID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.学習問題ログ()) Implements IxleTia.psService.IService.Get学習問題ログ_科目ID_スクールIDAsync
            ' Awaiting gives the 学習問題ログ array for the two array filters.
            Return MyBase.Channel.Get学習問題ログ_科目ID_スクールIDAsync(NID, NPWD, 科目ID, スクールID)
        End Function
        
        Public Function Get習熟度データByUsersID(ByVal NID As String, ByVal NPWD As String, ByVal UsersID() As Integer) As IxleTia.psService.習熟度データ() Implements IxleTia.psService.IService.Get習熟度データByUsersID
            ' Get習熟度データByUsersID returns 習熟度データ, a different type from the 習熟度 returned by Get習熟度
            ' and the GetRange習熟度 forms.
            Return MyBase.Channel.Get習熟度データByUsersID(NID, NPWD, UsersID)
        End Function
        
        Public Function Get習熟度データByUsersIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal UsersID() As Integer) As System.Threading.Tasks.Task(Of IxleTia.psService.習熟度データ()) Implements IxleTia.psService.IService.Get習熟度データByUsersIDAsync
            ' Awaiting gives the 習熟度データ array for the sent UsersID values.
            Return MyBase.Channel.Get習熟度データByUsersIDAsync(NID, NPWD, UsersID)
        End Function
        
        ''' <summary>
        ''' Get習熟度 takes one 科目ID string. GetRange習熟度 below takes a String array, so use it for
        ''' several subjects in one round trip.
        ''' </summary>
        Public Function Get習熟度(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As IxleTia.psService.習熟度() Implements IxleTia.psService.IService.Get習熟度
            ' Even with a single 科目ID, the result is a 習熟度 array.
            Return MyBase.Channel.Get習熟度(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function Get習熟度Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of IxleTia.psService.習熟度()) Implements IxleTia.psService.IService.Get習熟度Async
            ' This is the Task form and takes the same Integer 利用者ID and single 科目ID String.
            Return MyBase.Channel.Get習熟度Async(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function GetRange習熟度(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As IxleTia.psService.習熟度() Implements IxleTia.psService.IService.GetRange習熟度
            ' With 科目ID = {"X", "Y"}, both go in one message next to the Integer 利用者ID, and one
            ' 習熟度 array comes back.
            Return MyBase.Channel.GetRange習熟度(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function GetRange習熟度Async(ByVal NID As String, ByVal NPWD As String, ByVal 利用者ID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.習熟度()) Implements IxleTia.psService.IService.GetRange習熟度Async
            ' This is the Task form of GetRange習熟度.
            Return MyBase.Channel.GetRange習熟度Async(NID, NPWD, 利用者ID, 科目ID)
        End Function
        
        Public Function GetRange習熟度ByコースID(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As IxleTia.psService.習熟度() Implements IxleTia.psService.IService.GetRange習熟度ByコースID
            ' This form puts an Integer コースID where GetRange習熟度 has the 利用者ID, so passing the
            ' wrong kind of ID compiles.
            Return MyBase.Channel.GetRange習熟度ByコースID(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function GetRange習熟度ByコースIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コースID As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.習熟度()) Implements IxleTia.psService.IService.GetRange習熟度ByコースIDAsync
            ' Awaiting gives the 習熟度 array for that コースID and 科目ID list.
            Return MyBase.Channel.GetRange習熟度ByコースIDAsync(NID, NPWD, コースID, 科目ID)
        End Function
        
        Public Function GetRange習熟度Byコース利用者ID_科目ID(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As IxleTia.psService.習熟度() Implements IxleTia.psService.IService.GetRange習熟度Byコース利用者ID_科目ID
            ' Both filters are arrays here, as in the matching 学習科目ログ and 学習問題ログ reads.
            Return MyBase.Channel.GetRange習熟度Byコース利用者ID_科目ID(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        Public Function GetRange習熟度Byコース利用者ID_科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal コース利用者ID() As Integer, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of IxleTia.psService.習熟度()) Implements IxleTia.psService.IService.GetRange習熟度Byコース利用者ID_科目IDAsync
            ' This is the Task form of the two-array 習熟度 read.
            Return MyBase.Channel.GetRange習熟度Byコース利用者ID_科目IDAsync(NID, NPWD, コース利用者ID, 科目ID)
        End Function
        
        ''' <summary>
        ''' Only a blocking form is offered for this operation. Called from the UI thread, it stalls
        ''' the form until the reply arrives.
        ''' </summary>
        Public Sub Set習熟度(ByVal NID As String, ByVal NPWD As String, ByVal 習熟度 As IxleTia.psService.習熟度) Implements IxleTia.psService.IService.Set習熟度
            ' Task.Run with a lambda that calls Set習熟度 moves the blocking wait to a pool thread,
            ' which keeps the form responsive.
            MyBase.Channel.Set習熟度(NID, NPWD, 習熟度)
        End Sub
    End Class
    
End Namespace
