' Gives the rest of the program one typed object for calling the remote IDalrorioCloudService
' contract over WCF. Five constructors choose where the binding and address come from: the
' application configuration, the configuration with an overriding address, or an explicit Binding
' and EndpointAddress. Only the constructor that takes just a configuration name adds
' NoSyncContextBehavior. After construction, each public method hands its arguments to
' MyBase.Channel, which ClientBase creates and opens on first use, and the value built from the
' reply goes straight back. Blocking and Task-returning members share that one channel.
Imports System.ServiceModel

Namespace DalrorioCloudService
    
    ''' <summary>
    ''' Each member of this class forwards one call to the channel that ClientBase creates for
    ''' IDalrorioCloudService. It adds no argument checks, retries, caching or exception handling.
    ''' Faults, timeouts and transport errors reach the caller as the usual WCF exceptions:
    ''' FaultException, TimeoutException and CommunicationException. For the Async members they
    ''' arrive through the returned Task instead. If the channel faults, every later call on the
    ''' same instance fails as well, so a faulted instance has to be dropped with Abort. Close or
    ''' Dispose on a faulted client throws. NID and NPWD are passed unchanged on every call, and
    ''' this class keeps no state between calls apart from the channel itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class DalrorioCloudServiceClient
        Inherits System.ServiceModel.ClientBase(Of IDalrorioCloudService)
        Implements IDalrorioCloudService
        
        ''' <summary>
        ''' Reads the single client endpoint for IDalrorioCloudService from the application
        ''' configuration. WCF throws InvalidOperationException when no such endpoint exists, or
        ''' when more than one exists and no name picks between them.
        ''' </summary>
        Public Sub New()
            ' The base constructor reads the configuration and prepares the channel factory.
            ' Unlike the constructor that takes only a configuration name, it adds no
            ' NoSyncContextBehavior, so a client built here runs with only the behaviors that the
            ' configuration lists.
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects the client endpoint by its configuration name. If no configured endpoint for
        ''' this contract has that name, the base constructor throws before any behavior is added.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
            ' Adds NoSyncContextBehavior while the client is still being built. WCF applies
            ' endpoint behaviors when the channel factory opens, which happens on the first call,
            ' so adding it here puts it in effect. It is added in this constructor only, so moving
            ' a caller to another overload drops it.
            Endpoint.Behaviors.Add(New NoSyncContextBehavior)
        End Sub
        
        ''' <summary>
        ''' Takes the binding and behaviors from the named configuration endpoint but replaces its
        ''' address with remoteAddress. The base constructor turns the string into an
        ''' EndpointAddress, so a string that is not a valid absolute URI throws at construction,
        ''' not at the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Works like the string overload, except that the caller supplies a ready EndpointAddress.
        ''' That object can also carry an identity or headers, which a plain address string cannot
        ''' express.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client without reading any configuration for this endpoint. The binding and
        ''' address come only from the arguments, so anything set only in a configuration file,
        ''' endpoint behaviors included, is absent unless the caller adds it to Endpoint before the
        ''' first call.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the whole シリアル object, not a key. A Nothing argument is not checked here and
        ''' reaches the channel unchanged, and the Sub returns no value to inspect.
        ''' </summary>
        Public Sub Deleteシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) Implements IDalrorioCloudService.Deleteシリアル
            MyBase.Channel.Deleteシリアル(NID, NPWD, シリアル)
        End Sub
        
        ''' <summary>
        ''' Returns the channel's Task directly without awaiting it, so this method schedules no
        ''' continuation. The caller's await decides where its own code resumes. Because the method
        ''' is not marked Async, an exception thrown while MyBase.Channel is obtained leaves this
        ''' method synchronously instead of inside the Task.
        ''' </summary>
        Public Function DeleteシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteシリアルAsync
            Return MyBase.Channel.DeleteシリアルAsync(NID, NPWD, シリアル)
        End Function
        
        ''' <summary>
        ''' Sends the entire array in one message. A long array therefore meets the binding's
        ''' message size and quota limits as a single request and is not split into batches. An
        ''' empty array and Nothing are both forwarded without distinction.
        ''' </summary>
        Public Sub DeleteRangeシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) Implements IDalrorioCloudService.DeleteRangeシリアル
            MyBase.Channel.DeleteRangeシリアル(NID, NPWD, シリアル)
        End Sub
        
        ''' <summary>
        ''' The non-generic Task carries no result, so the caller cannot tell from it which elements
        ''' of the array were acted on. A failure surfaces as the Task's exception for the request
        ''' as a whole.
        ''' </summary>
        Public Function DeleteRangeシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRangeシリアルAsync
            Return MyBase.Channel.DeleteRangeシリアルAsync(NID, NPWD, シリアル)
        End Function
        
        ''' <summary>
        ''' Takes one シリアルNO string yet returns an array of 認証, so one serial number can yield zero,
        ''' one or several entries. GetシリアルByシリアルNO takes the same kind of key but returns a single
        ''' シリアル.
        ''' </summary>
        Public Function Get認証ByシリアルNO(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As 認証() Implements IDalrorioCloudService.Get認証ByシリアルNO
            Return MyBase.Channel.Get認証ByシリアルNO(NID, NPWD, シリアルNO)
        End Function
        
        ''' <summary>
        ''' Resolves to whatever array the reply deserializes to. Nothing here replaces a Nothing
        ''' result with an empty array, so callers iterating the result should check it first.
        ''' </summary>
        Public Function Get認証ByシリアルNOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As System.Threading.Tasks.Task(Of 認証()) Implements IDalrorioCloudService.Get認証ByシリアルNOAsync
            Return MyBase.Channel.Get認証ByシリアルNOAsync(NID, NPWD, シリアルNO)
        End Function
        
        ''' <summary>
        ''' Accepts several シリアルNO strings and returns one flat 認証() array, with no grouping or
        ''' index tying an entry to the input string it matched. For example, passing three serial
        ''' numbers gives a single array, and the caller has to work out from the entries themselves
        ''' which input each belongs to.
        ''' </summary>
        Public Function GetRange認証ByシリアルNO(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO() As String) As 認証() Implements IDalrorioCloudService.GetRange認証ByシリアルNO
            Return MyBase.Channel.GetRange認証ByシリアルNO(NID, NPWD, シリアルNO)
        End Function
        
        ''' <summary>
        ''' Duplicate strings in シリアルNO are forwarded as they are. The client removes none, so any
        ''' de-duplication has to happen before the call or on the result.
        ''' </summary>
        Public Function GetRange認証ByシリアルNOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO() As String) As System.Threading.Tasks.Task(Of 認証()) Implements IDalrorioCloudService.GetRange認証ByシリアルNOAsync
            Return MyBase.Channel.GetRange認証ByシリアルNOAsync(NID, NPWD, シリアルNO)
        End Function
        
        ''' <summary>
        ''' Looks up by the Integer シリアル管理NO instead of the string シリアルNO. Zero and negative values
        ''' are sent as given, because no range check happens here.
        ''' </summary>
        Public Function Get認証Byシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As 認証() Implements IDalrorioCloudService.Get認証Byシリアル管理NO
            Return MyBase.Channel.Get認証Byシリアル管理NO(NID, NPWD, シリアル管理NO)
        End Function
        
        ''' <summary>
        ''' Passing 0 produces a Task whose request carries 0, not an early local exception. Any
        ''' rejection of the value can only come back from the service.
        ''' </summary>
        Public Function Get認証Byシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As System.Threading.Tasks.Task(Of 認証()) Implements IDalrorioCloudService.Get認証Byシリアル管理NOAsync
            Return MyBase.Channel.Get認証Byシリアル管理NOAsync(NID, NPWD, シリアル管理NO)
        End Function
        
        ''' <summary>
        ''' Sends シリアル管理NOfrom and シリアル管理NOto exactly as passed, without checking or swapping their
        ''' order. For example, from 10 and to 5 go out as 10 then 5. The service decides whether
        ''' such a range is empty, inclusive or reversed.
        ''' </summary>
        Public Function GetRange認証Byシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOfrom As Integer, ByVal シリアル管理NOto As Integer) As 認証() Implements IDalrorioCloudService.GetRange認証Byシリアル管理NO
            Return MyBase.Channel.GetRange認証Byシリアル管理NO(NID, NPWD, シリアル管理NOfrom, シリアル管理NOto)
        End Function
        
        ''' <summary>
        ''' Both bounds are plain Integer values, so neither can be left open. A caller who wants
        ''' everything from one value upward must pass an explicit upper bound, such as
        ''' Integer.MaxValue.
        ''' </summary>
        Public Function GetRange認証Byシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOfrom As Integer, ByVal シリアル管理NOto As Integer) As System.Threading.Tasks.Task(Of 認証()) Implements IDalrorioCloudService.GetRange認証Byシリアル管理NOAsync
            Return MyBase.Channel.GetRange認証Byシリアル管理NOAsync(NID, NPWD, シリアル管理NOfrom, シリアル管理NOto)
        End Function
        
        ''' <summary>
        ''' Sends the caller's 認証 in a request message. The object crosses the channel by
        ''' serialization and the Sub returns nothing, so no value set during the update flows back
        ''' into the caller's instance.
        ''' </summary>
        Public Sub Update認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) Implements IDalrorioCloudService.Update認証
            MyBase.Channel.Update認証(NID, NPWD, 認証)
        End Sub
        
        ''' <summary>
        ''' Awaiting the Task confirms only that the request completed without an exception. To see
        ''' the stored state afterwards, read it again through one of the Get認証 members.
        ''' </summary>
        Public Function Update認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update認証Async
            Return MyBase.Channel.Update認証Async(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Updates many 認証 in one request. Once the blocking call returns, the message has been
        ''' sent, so later edits to the array's items do not affect what was sent.
        ''' </summary>
        Public Sub UpdateRange認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) Implements IDalrorioCloudService.UpdateRange認証
            MyBase.Channel.UpdateRange認証(NID, NPWD, 認証)
        End Sub
        
        ''' <summary>
        ''' Returns a non-generic Task, so unlike AddRange認証Async it yields no entries back. Only
        ''' completion or an exception can be observed.
        ''' </summary>
        Public Function UpdateRange認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange認証Async
            Return MyBase.Channel.UpdateRange認証Async(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Returns a 認証 built from the reply, which is a different instance from the argument. Any
        ''' value the reply carries exists only on the returned object, so callers should continue
        ''' with the return value rather than the argument they passed.
        ''' </summary>
        Public Function Add認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As 認証 Implements IDalrorioCloudService.Add認証
            Return MyBase.Channel.Add認証(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Resolves to that reply-built 認証. Discarding the Task's result loses whatever the service
        ''' sent back for the new entry.
        ''' </summary>
        Public Function Add認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As System.Threading.Tasks.Task(Of 認証) Implements IDalrorioCloudService.Add認証Async
            Return MyBase.Channel.Add認証Async(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Returns an array built from the reply. The client does not check that it has the same
        ''' length or order as the array sent, so pairing inputs and outputs by index is not
        ''' enforced here.
        ''' </summary>
        Public Function AddRange認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As 認証() Implements IDalrorioCloudService.AddRange認証
            Return MyBase.Channel.AddRange認証(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' An empty input array is still sent as a request. This method does not return early with
        ''' an empty result.
        ''' </summary>
        Public Function AddRange認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As System.Threading.Tasks.Task(Of 認証()) Implements IDalrorioCloudService.AddRange認証Async
            Return MyBase.Channel.AddRange認証Async(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Takes a full 認証 object rather than an identifier, so the caller needs a populated
        ''' instance to remove an entry, for example one returned by Get認証ByシリアルNO.
        ''' </summary>
        Public Sub Delete認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) Implements IDalrorioCloudService.Delete認証
            MyBase.Channel.Delete認証(NID, NPWD, 認証)
        End Sub
        
        ''' <summary>
        ''' The non-generic Task gives no count or result. A delete that matched nothing and one
        ''' that removed an entry look the same to the caller unless the service reports an error.
        ''' </summary>
        Public Function Delete認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete認証Async
            Return MyBase.Channel.Delete認証Async(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Removes many entries in one request. A Nothing element inside the array is forwarded as
        ''' is, because no element is inspected here.
        ''' </summary>
        Public Sub DeleteRange認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) Implements IDalrorioCloudService.DeleteRange認証
            MyBase.Channel.DeleteRange認証(NID, NPWD, 認証)
        End Sub
        
        ''' <summary>
        ''' There is no CancellationToken parameter, so this Task cannot be cancelled through the
        ''' member. A call that never completes ends only through the binding's timeouts or through
        ''' Abort on the client.
        ''' </summary>
        Public Function DeleteRange認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange認証Async
            Return MyBase.Channel.DeleteRange認証Async(NID, NPWD, 認証)
        End Function
        
        ''' <summary>
        ''' Takes only the credentials, so the reply holds every 製品 the service returns in one
        ''' message. A reply larger than the binding's received-message limit can surface as a
        ''' CommunicationException on this call instead of as a shorter list.
        ''' </summary>
        Public Function Get製品All(ByVal NID As String, ByVal NPWD As String) As 製品() Implements IDalrorioCloudService.Get製品All
            Return MyBase.Channel.Get製品All(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Returns the same data as Get製品All. The order of the result array is whatever the reply
        ''' carries, because no sorting happens here.
        ''' </summary>
        Public Function Get製品AllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 製品()) Implements IDalrorioCloudService.Get製品AllAsync
            Return MyBase.Channel.Get製品AllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Looks up one 製品 by its Integer 製品ID. If the reply carries Nothing, Nothing is returned;
        ''' no exception is raised here for an ID with no match, so callers should check the result.
        ''' </summary>
        Public Function Get製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID As Integer) As 製品 Implements IDalrorioCloudService.Get製品
            Return MyBase.Channel.Get製品(NID, NPWD, 製品ID)
        End Function
        
        ''' <summary>
        ''' The blocking Get製品 holds the calling thread until the reply arrives or the binding's
        ''' send timeout expires. This member instead returns at once with a Task that completes
        ''' later.
        ''' </summary>
        Public Function Get製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID As Integer) As System.Threading.Tasks.Task(Of 製品) Implements IDalrorioCloudService.Get製品Async
            Return MyBase.Channel.Get製品Async(NID, NPWD, 製品ID)
        End Function
        
        ''' <summary>
        ''' Sends the whole 製品 object as the caller holds it. Nothing in this class tracks which
        ''' members changed, so a partly filled instance is sent exactly as partly filled.
        ''' </summary>
        Public Sub Update製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) Implements IDalrorioCloudService.Update製品
            MyBase.Channel.Update製品(NID, NPWD, 製品)
        End Sub
        
        ''' <summary>
        ''' Awaiting this Task on a UI thread resumes there afterwards unless the caller uses
        ''' ConfigureAwait(False). This method itself captures no context.
        ''' </summary>
        Public Function Update製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update製品Async
            Return MyBase.Channel.Update製品Async(NID, NPWD, 製品)
        End Function
        
        ''' <summary>
        ''' There is no batching here, so a very large update grows one request. Splitting it into
        ''' chunks is the caller's job.
        ''' </summary>
        Public Sub UpdateRange製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) Implements IDalrorioCloudService.UpdateRange製品
            MyBase.Channel.UpdateRange製品(NID, NPWD, 製品)
        End Sub
        
        Public Function UpdateRange製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange製品Async
            Return MyBase.Channel.UpdateRange製品Async(NID, NPWD, 製品)
        End Function
        
        ''' <summary>
        ''' Returns a separate 製品 built from the reply. For example, if code adds p and then keeps
        ''' using p, any value the reply supplied for the new entry is missing from p and present
        ''' only on the returned object.
        ''' </summary>
        Public Function Add製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As 製品 Implements IDalrorioCloudService.Add製品
            Return MyBase.Channel.Add製品(NID, NPWD, 製品)
        End Function
        
        Public Function Add製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As System.Threading.Tasks.Task(Of 製品) Implements IDalrorioCloudService.Add製品Async
            Return MyBase.Channel.Add製品Async(NID, NPWD, 製品)
        End Function
        
        ''' <summary>
        ''' Sends the array in one request and returns the reply's array. Nothing here makes that
        ''' array mirror the input element for element.
        ''' </summary>
        Public Function AddRange製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As 製品() Implements IDalrorioCloudService.AddRange製品
            Return MyBase.Channel.AddRange製品(NID, NPWD, 製品)
        End Function
        
        Public Function AddRange製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As System.Threading.Tasks.Task(Of 製品()) Implements IDalrorioCloudService.AddRange製品Async
            Return MyBase.Channel.AddRange製品Async(NID, NPWD, 製品)
        End Function
        
        ''' <summary>
        ''' Identifies the product by the object passed, not by an Integer 製品ID as Get製品 does. A
        ''' caller holding only an ID must first obtain or build a 製品 to delete it.
        ''' </summary>
        Public Sub Delete製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) Implements IDalrorioCloudService.Delete製品
            MyBase.Channel.Delete製品(NID, NPWD, 製品)
        End Sub
        
        Public Function Delete製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete製品Async
            Return MyBase.Channel.Delete製品Async(NID, NPWD, 製品)
        End Function
        
        ''' <summary>
        ''' Forwards the whole 製品 array in one request. Elements are neither checked nor
        ''' de-duplicated before sending.
        ''' </summary>
        Public Sub DeleteRange製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) Implements IDalrorioCloudService.DeleteRange製品
            MyBase.Channel.DeleteRange製品(NID, NPWD, 製品)
        End Sub
        
        Public Function DeleteRange製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange製品Async
            Return MyBase.Channel.DeleteRange製品Async(NID, NPWD, 製品)
        End Function
        
        ''' <summary>
        ''' Lists 販売先 without any filter argument. This class keeps no cache, so each call goes back
        ''' to the service and reads a fresh reply.
        ''' </summary>
        Public Function Get販売先All(ByVal NID As String, ByVal NPWD As String) As 販売先() Implements IDalrorioCloudService.Get販売先All
            Return MyBase.Channel.Get販売先All(NID, NPWD)
        End Function
        
        Public Function Get販売先AllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 販売先()) Implements IDalrorioCloudService.Get販売先AllAsync
            Return MyBase.Channel.Get販売先AllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' 販売先ID is an Integer, the same kind of key that GetシリアルBy販売先ID takes to list the シリアル
        ''' records tied to a 販売先.
        ''' </summary>
        Public Function Get販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As 販売先 Implements IDalrorioCloudService.Get販売先
            Return MyBase.Channel.Get販売先(NID, NPWD, 販売先ID)
        End Function
        
        ''' <summary>
        ''' The Task resolves to the reply's 販売先, which may be Nothing. No local substitute object
        ''' is created for a missing entry.
        ''' </summary>
        Public Function Get販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As System.Threading.Tasks.Task(Of 販売先) Implements IDalrorioCloudService.Get販売先Async
            Return MyBase.Channel.Get販売先Async(NID, NPWD, 販売先ID)
        End Function
        
        ''' <summary>
        ''' Sends the complete 販売先. Two clients that update the same entry one after the other each
        ''' send their own full copy, and this class does nothing to detect that overlap.
        ''' </summary>
        Public Sub Update販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) Implements IDalrorioCloudService.Update販売先
            MyBase.Channel.Update販売先(NID, NPWD, 販売先)
        End Sub
        
        Public Function Update販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update販売先Async
            Return MyBase.Channel.Update販売先Async(NID, NPWD, 販売先)
        End Function
        
        ''' <summary>
        ''' Sends every element of the array in a single message, so the same message size limits as
        ''' any other single request apply to the whole array.
        ''' </summary>
        Public Sub UpdateRange販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) Implements IDalrorioCloudService.UpdateRange販売先
            MyBase.Channel.UpdateRange販売先(NID, NPWD, 販売先)
        End Sub
        
        Public Function UpdateRange販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange販売先Async
            Return MyBase.Channel.UpdateRange販売先Async(NID, NPWD, 販売先)
        End Function
        
        ''' <summary>
        ''' The returned 販売先 comes from the reply. Keep it rather than the argument when later calls
        ''' need what the service sent back.
        ''' </summary>
        Public Function Add販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As 販売先 Implements IDalrorioCloudService.Add販売先
            Return MyBase.Channel.Add販売先(NID, NPWD, 販売先)
        End Function
        
        Public Function Add販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As System.Threading.Tasks.Task(Of 販売先) Implements IDalrorioCloudService.Add販売先Async
            Return MyBase.Channel.Add販売先Async(NID, NPWD, 販売先)
        End Function
        
        ''' <summary>
        ''' The returned array is taken from the reply as is. Its length is not compared with the
        ''' length of the array sent.
        ''' </summary>
        Public Function AddRange販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As 販売先() Implements IDalrorioCloudService.AddRange販売先
            Return MyBase.Channel.AddRange販売先(NID, NPWD, 販売先)
        End Function
        
        Public Function AddRange販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As System.Threading.Tasks.Task(Of 販売先()) Implements IDalrorioCloudService.AddRange販売先Async
            Return MyBase.Channel.AddRange販売先Async(NID, NPWD, 販売先)
        End Function
        
        ''' <summary>
        ''' Sends the full 販売先 object. Only the data in that object reaches the service; this member
        ''' has no separate key argument.
        ''' </summary>
        Public Sub Delete販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) Implements IDalrorioCloudService.Delete販売先
            MyBase.Channel.Delete販売先(NID, NPWD, 販売先)
        End Sub
        
        Public Function Delete販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete販売先Async
            Return MyBase.Channel.Delete販売先Async(NID, NPWD, 販売先)
        End Function
        
        ''' <summary>
        ''' Forwards the whole array. If the call throws, this class gives the caller no information
        ''' about which elements were handled before the failure.
        ''' </summary>
        Public Sub DeleteRange販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) Implements IDalrorioCloudService.DeleteRange販売先
            MyBase.Channel.DeleteRange販売先(NID, NPWD, 販売先)
        End Sub
        
        Public Function DeleteRange販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange販売先Async
            Return MyBase.Channel.DeleteRange販売先Async(NID, NPWD, 販売先)
        End Function
        
        ''' <summary>
        ''' Identifies one アイテム by two keys, a String 科目ID and an Integer 問題ID. Their types differ,
        ''' so swapping them does not compile, unlike the two Integer bounds of
        ''' GetRange認証Byシリアル管理NO.
        ''' </summary>
        Public Function Getアイテム(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As アイテム Implements IDalrorioCloudService.Getアイテム
            Return MyBase.Channel.Getアイテム(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Forwards both keys unchanged. A Nothing 科目ID is sent as a null string value, not as an
        ''' empty string.
        ''' </summary>
        Public Function GetアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task(Of アイテム) Implements IDalrorioCloudService.GetアイテムAsync
            Return MyBase.Channel.GetアイテムAsync(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Takes one 科目ID and many 問題ID values, so all items requested in one call share that 科目ID.
        ''' Items under several 科目ID values need several calls or GetRangeアイテムBy科目ID.
        ''' </summary>
        Public Function GetRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID() As Integer) As アイテム() Implements IDalrorioCloudService.GetRangeアイテム
            Return MyBase.Channel.GetRangeアイテム(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Duplicate values in 問題ID are sent as they are. Whether the result then holds repeats
        ''' depends on the reply, since the client does not filter it.
        ''' </summary>
        Public Function GetRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID() As Integer) As System.Threading.Tasks.Task(Of アイテム()) Implements IDalrorioCloudService.GetRangeアイテムAsync
            Return MyBase.Channel.GetRangeアイテムAsync(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends 科目ID exactly as given, without trimming or changing case. Nothing and an empty
        ''' string go out as different values.
        ''' </summary>
        Public Function GetアイテムBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As アイテム() Implements IDalrorioCloudService.GetアイテムBy科目ID
            Return MyBase.Channel.GetアイテムBy科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function GetアイテムBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of アイテム()) Implements IDalrorioCloudService.GetアイテムBy科目IDAsync
            Return MyBase.Channel.GetアイテムBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns one flat アイテム() for several 科目ID values, with no grouping by subject. The caller
        ''' separates the entries if it needs per-subject lists.
        ''' </summary>
        Public Function GetRangeアイテムBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As アイテム() Implements IDalrorioCloudService.GetRangeアイテムBy科目ID
            Return MyBase.Channel.GetRangeアイテムBy科目ID(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Resolves to the reply's single array. A failure for any part of the request fails the
        ''' whole Task, because this member issues only one call.
        ''' </summary>
        Public Function GetRangeアイテムBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of アイテム()) Implements IDalrorioCloudService.GetRangeアイテムBy科目IDAsync
            Return MyBase.Channel.GetRangeアイテムBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends the whole アイテム. Its keys travel inside the object, not as separate arguments as in
        ''' Getアイテム.
        ''' </summary>
        Public Sub Updateアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) Implements IDalrorioCloudService.Updateアイテム
            MyBase.Channel.Updateアイテム(NID, NPWD, アイテム)
        End Sub
        
        Public Function UpdateアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateアイテムAsync
            Return MyBase.Channel.UpdateアイテムAsync(NID, NPWD, アイテム)
        End Function
        
        ''' <summary>
        ''' Updates many アイテム in one message; no element is checked locally before sending.
        ''' </summary>
        Public Sub UpdateRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) Implements IDalrorioCloudService.UpdateRangeアイテム
            MyBase.Channel.UpdateRangeアイテム(NID, NPWD, アイテム)
        End Sub
        
        Public Function UpdateRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRangeアイテムAsync
            Return MyBase.Channel.UpdateRangeアイテムAsync(NID, NPWD, アイテム)
        End Function
        
        ''' <summary>
        ''' Returns a reply-built アイテム that is distinct from the argument. Any value the reply
        ''' carries is read from the return value only.
        ''' </summary>
        Public Function Addアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As アイテム Implements IDalrorioCloudService.Addアイテム
            Return MyBase.Channel.Addアイテム(NID, NPWD, アイテム)
        End Function
        
        Public Function AddアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As System.Threading.Tasks.Task(Of アイテム) Implements IDalrorioCloudService.AddアイテムAsync
            Return MyBase.Channel.AddアイテムAsync(NID, NPWD, アイテム)
        End Function
        
        ''' <summary>
        ''' The reply's array is returned without any length or order check against the input.
        ''' </summary>
        Public Function AddRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As アイテム() Implements IDalrorioCloudService.AddRangeアイテム
            Return MyBase.Channel.AddRangeアイテム(NID, NPWD, アイテム)
        End Function
        
        Public Function AddRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As System.Threading.Tasks.Task(Of アイテム()) Implements IDalrorioCloudService.AddRangeアイテムAsync
            Return MyBase.Channel.AddRangeアイテムAsync(NID, NPWD, アイテム)
        End Function
        
        ''' <summary>
        ''' Removes by the whole アイテム object rather than by the 科目ID and 問題ID pair that Getアイテム
        ''' takes.
        ''' </summary>
        Public Sub Deleteアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) Implements IDalrorioCloudService.Deleteアイテム
            MyBase.Channel.Deleteアイテム(NID, NPWD, アイテム)
        End Sub
        
        Public Function DeleteアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteアイテムAsync
            Return MyBase.Channel.DeleteアイテムAsync(NID, NPWD, アイテム)
        End Function
        
        ''' <summary>
        ''' Sends the array in one request. A Nothing array is forwarded rather than treated as a
        ''' no-op.
        ''' </summary>
        Public Sub DeleteRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) Implements IDalrorioCloudService.DeleteRangeアイテム
            MyBase.Channel.DeleteRangeアイテム(NID, NPWD, アイテム)
        End Sub
        
        Public Function DeleteRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRangeアイテムAsync
            Return MyBase.Channel.DeleteRangeアイテムAsync(NID, NPWD, アイテム)
        End Function
        
        ''' <summary>
        ''' Takes no filter beyond the credentials and returns the DLファイル entries the reply carries.
        ''' Unlike most other groups, DLファイル has no GetRange, UpdateRange, AddRange or DeleteRange
        ''' member here, so a bulk change means one call per entry.
        ''' </summary>
        Public Function GetDLファイル(ByVal NID As String, ByVal NPWD As String) As DLファイル() Implements IDalrorioCloudService.GetDLファイル
            Return MyBase.Channel.GetDLファイル(NID, NPWD)
        End Function
        
        Public Function GetDLファイルAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of DLファイル()) Implements IDalrorioCloudService.GetDLファイルAsync
            Return MyBase.Channel.GetDLファイルAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Sends one DLファイル object in full. There is no range form, so updating several entries
        ''' needs repeated calls.
        ''' </summary>
        Public Sub UpdateDLファイル(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) Implements IDalrorioCloudService.UpdateDLファイル
            MyBase.Channel.UpdateDLファイル(NID, NPWD, DLファイル)
        End Sub
        
        Public Function UpdateDLファイルAsync(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateDLファイルAsync
            Return MyBase.Channel.UpdateDLファイルAsync(NID, NPWD, DLファイル)
        End Function
        
        ''' <summary>
        ''' Returns the reply's DLファイル, not the argument; read any value the reply supplies from the
        ''' returned object.
        ''' </summary>
        Public Function AddDLファイル(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As DLファイル Implements IDalrorioCloudService.AddDLファイル
            Return MyBase.Channel.AddDLファイル(NID, NPWD, DLファイル)
        End Function
        
        Public Function AddDLファイルAsync(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As System.Threading.Tasks.Task(Of DLファイル) Implements IDalrorioCloudService.AddDLファイルAsync
            Return MyBase.Channel.AddDLファイルAsync(NID, NPWD, DLファイル)
        End Function
        
        ''' <summary>
        ''' Deletes by the full DLファイル object. This is the only delete form this class offers for
        ''' DLファイル.
        ''' </summary>
        Public Sub DeleteDLファイル(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) Implements IDalrorioCloudService.DeleteDLファイル
            MyBase.Channel.DeleteDLファイル(NID, NPWD, DLファイル)
        End Sub
        
        Public Function DeleteDLファイルAsync(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteDLファイルAsync
            Return MyBase.Channel.DeleteDLファイルAsync(NID, NPWD, DLファイル)
        End Function
        
        ''' <summary>
        ''' Either date bound may be Nothing, which is sent as a null value; for example, Nothing
        ''' for startDate with a value for endDate sends only the upper bound. Date values keep
        ''' their Kind when serialized, so a Local date and a Utc date with the same clock reading
        ''' are different instants on the wire.
        ''' </summary>
        Public Function GetActivateInfo期間指定(ByVal NID As String, ByVal NPWD As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As ActivateInfo() Implements IDalrorioCloudService.GetActivateInfo期間指定
            Return MyBase.Channel.GetActivateInfo期間指定(NID, NPWD, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Forwards both nullable bounds unchanged. Passing Nothing for both sends two null values,
        ''' and the service decides what a request with no bounds returns.
        ''' </summary>
        Public Function GetActivateInfo期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of ActivateInfo()) Implements IDalrorioCloudService.GetActivateInfo期間指定Async
            Return MyBase.Channel.GetActivateInfo期間指定Async(NID, NPWD, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Adds an Integer 製品ID array to the nullable date bounds. An empty array and Nothing both
        ''' go out without a local check, and the bounds are handled as in GetActivateInfo期間指定.
        ''' </summary>
        Public Function GetActivateInfoBy製品ID期間指定(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID() As Integer, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As ActivateInfo() Implements IDalrorioCloudService.GetActivateInfoBy製品ID期間指定
            Return MyBase.Channel.GetActivateInfoBy製品ID期間指定(NID, NPWD, 製品ID, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' The Task resolves to one ActivateInfo() covering all IDs in 製品ID, with no grouping by
        ''' product.
        ''' </summary>
        Public Function GetActivateInfoBy製品ID期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID() As Integer, ByVal startDate As System.Nullable(Of Date), ByVal endDate As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of ActivateInfo()) Implements IDalrorioCloudService.GetActivateInfoBy製品ID期間指定Async
            Return MyBase.Channel.GetActivateInfoBy製品ID期間指定Async(NID, NPWD, 製品ID, startDate, endDate)
        End Function
        
        ''' <summary>
        ''' Takes the array 問題IDc but returns a single QuestionData, not an array. Whatever the
        ''' service returns for all the requested IDs arrives as one object.
        ''' </summary>
        Public Function GetRangeQuestionDataBy問題ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題IDc() As Integer) As QuestionData Implements IDalrorioCloudService.GetRangeQuestionDataBy問題ID
            Return MyBase.Channel.GetRangeQuestionDataBy問題ID(NID, NPWD, 科目ID, 問題IDc)
        End Function
        
        ''' <summary>
        ''' Resolves to that single QuestionData. Callers that expect one object per ID need to read
        ''' the entries out of it.
        ''' </summary>
        Public Function GetRangeQuestionDataBy問題IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題IDc() As Integer) As System.Threading.Tasks.Task(Of QuestionData) Implements IDalrorioCloudService.GetRangeQuestionDataBy問題IDAsync
            Return MyBase.Channel.GetRangeQuestionDataBy問題IDAsync(NID, NPWD, 科目ID, 問題IDc)
        End Function
        
        ''' <summary>
        ''' Takes one 科目ID and returns one QuestionData. GetRangeQuestionData is the multi-subject
        ''' form with the same return type.
        ''' </summary>
        Public Function GetQuestionData(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As QuestionData Implements IDalrorioCloudService.GetQuestionData
            Return MyBase.Channel.GetQuestionData(NID, NPWD, 科目ID)
        End Function
        
        Public Function GetQuestionDataAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of QuestionData) Implements IDalrorioCloudService.GetQuestionDataAsync
            Return MyBase.Channel.GetQuestionDataAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends several 科目ID values and still receives a single QuestionData, so the result for
        ''' all the subjects comes back together in one reply.
        ''' </summary>
        Public Function GetRangeQuestionData(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As QuestionData Implements IDalrorioCloudService.GetRangeQuestionData
            Return MyBase.Channel.GetRangeQuestionData(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Because all the subjects share one reply, a large request meets the binding's message
        ''' size limit as one message, whether the call is blocking or through this Task.
        ''' </summary>
        Public Function GetRangeQuestionDataAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of QuestionData) Implements IDalrorioCloudService.GetRangeQuestionDataAsync
            Return MyBase.Channel.GetRangeQuestionDataAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 問題 under one 科目ID in one reply. No paging parameter exists here.
        ''' </summary>
        Public Function Get問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 問題() Implements IDalrorioCloudService.Get問題By科目ID
            Return MyBase.Channel.Get問題By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 問題()) Implements IDalrorioCloudService.Get問題By科目IDAsync
            Return MyBase.Channel.Get問題By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns a flat 問題() for several 科目ID values, without grouping by subject.
        ''' </summary>
        Public Function GetRange問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As 問題() Implements IDalrorioCloudService.GetRange問題By科目ID
            Return MyBase.Channel.GetRange問題By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function GetRange問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of 問題()) Implements IDalrorioCloudService.GetRange問題By科目IDAsync
            Return MyBase.Channel.GetRange問題By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends the whole 問題 object for update. The caller's instance is not refreshed afterwards.
        ''' </summary>
        Public Sub Update問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) Implements IDalrorioCloudService.Update問題
            MyBase.Channel.Update問題(NID, NPWD, 問題)
        End Sub
        
        Public Function Update問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update問題Async
            Return MyBase.Channel.Update問題Async(NID, NPWD, 問題)
        End Function
        
        ''' <summary>
        ''' Updates many 問題 in one request. The array is forwarded without any element check.
        ''' </summary>
        Public Sub UpdateRange問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) Implements IDalrorioCloudService.UpdateRange問題
            MyBase.Channel.UpdateRange問題(NID, NPWD, 問題)
        End Sub
        
        Public Function UpdateRange問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange問題Async
            Return MyBase.Channel.UpdateRange問題Async(NID, NPWD, 問題)
        End Function
        
        ''' <summary>
        ''' Returns a reply-built 問題 that is separate from the argument.
        ''' </summary>
        Public Function Add問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As 問題 Implements IDalrorioCloudService.Add問題
            Return MyBase.Channel.Add問題(NID, NPWD, 問題)
        End Function
        
        Public Function Add問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As System.Threading.Tasks.Task(Of 問題) Implements IDalrorioCloudService.Add問題Async
            Return MyBase.Channel.Add問題Async(NID, NPWD, 問題)
        End Function
        
        ''' <summary>
        ''' Returns the reply's 問題() unchanged; its alignment with the input array is not checked
        ''' here.
        ''' </summary>
        Public Function AddRange問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) As 問題() Implements IDalrorioCloudService.AddRange問題
            Return MyBase.Channel.AddRange問題(NID, NPWD, 問題)
        End Function
        
        Public Function AddRange問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) As System.Threading.Tasks.Task(Of 問題()) Implements IDalrorioCloudService.AddRange問題Async
            Return MyBase.Channel.AddRange問題Async(NID, NPWD, 問題)
        End Function
        
        ''' <summary>
        ''' Deletes by object. Compare Clear問題, which addresses entries by the 科目ID and 問題ID pair
        ''' instead of an object.
        ''' </summary>
        Public Sub Delete問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) Implements IDalrorioCloudService.Delete問題
            MyBase.Channel.Delete問題(NID, NPWD, 問題)
        End Sub
        
        Public Function Delete問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete問題Async
            Return MyBase.Channel.Delete問題Async(NID, NPWD, 問題)
        End Function
        
        ''' <summary>
        ''' The array parameter is named 問題c and is forwarded under that name as the DeleteRange問題
        ''' argument.
        ''' </summary>
        Public Sub DeleteRange問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題c() As 問題) Implements IDalrorioCloudService.DeleteRange問題
            MyBase.Channel.DeleteRange問題(NID, NPWD, 問題c)
        End Sub
        
        Public Function DeleteRange問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題c() As 問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange問題Async
            Return MyBase.Channel.DeleteRange問題Async(NID, NPWD, 問題c)
        End Function
        
        ''' <summary>
        ''' Takes the pair 科目ID and 問題ID and sends no object. Delete問題 sends a whole 問題, and
        ''' Clear問題By科目ID sends only 科目ID.
        ''' </summary>
        Public Sub Clear問題(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear問題
            MyBase.Channel.Clear問題(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear問題Async
            Return MyBase.Channel.Clear問題Async(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID, so the reach of this call is set by that one key. An empty or mistyped
        ''' 科目ID is forwarded without a local check.
        ''' </summary>
        Public Sub Clear問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear問題By科目ID
            MyBase.Channel.Clear問題By科目ID(NID, NPWD, 科目ID)
        End Sub
        
        ''' <summary>
        ''' Forwards the same single key as Clear問題By科目ID. The Task reports only completion or an
        ''' exception.
        ''' </summary>
        Public Function Clear問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear問題By科目IDAsync
            Return MyBase.Channel.Clear問題By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 設問 for one 科目ID. No per-問題ID read member exists for 設問 in this class.
        ''' </summary>
        Public Function Get設問By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問() Implements IDalrorioCloudService.Get設問By科目ID
            Return MyBase.Channel.Get設問By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get設問By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問()) Implements IDalrorioCloudService.Get設問By科目IDAsync
            Return MyBase.Channel.Get設問By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 設問 in full for update.
        ''' </summary>
        Public Sub Update設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) Implements IDalrorioCloudService.Update設問
            MyBase.Channel.Update設問(NID, NPWD, 設問)
        End Sub
        
        Public Function Update設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update設問Async
            Return MyBase.Channel.Update設問Async(NID, NPWD, 設問)
        End Function
        
        ''' <summary>
        ''' Forwards the whole 設問 array in one message.
        ''' </summary>
        Public Sub UpdateRange設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) Implements IDalrorioCloudService.UpdateRange設問
            MyBase.Channel.UpdateRange設問(NID, NPWD, 設問)
        End Sub
        
        Public Function UpdateRange設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange設問Async
            Return MyBase.Channel.UpdateRange設問Async(NID, NPWD, 設問)
        End Function
        
        ''' <summary>
        ''' The returned 設問 is built from the reply and is separate from the argument.
        ''' </summary>
        Public Function Add設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As 設問 Implements IDalrorioCloudService.Add設問
            Return MyBase.Channel.Add設問(NID, NPWD, 設問)
        End Function
        
        Public Function Add設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As System.Threading.Tasks.Task(Of 設問) Implements IDalrorioCloudService.Add設問Async
            Return MyBase.Channel.Add設問Async(NID, NPWD, 設問)
        End Function
        
        ''' <summary>
        ''' Returns the reply's array as is, with no local check of its length.
        ''' </summary>
        Public Function AddRange設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) As 設問() Implements IDalrorioCloudService.AddRange設問
            Return MyBase.Channel.AddRange設問(NID, NPWD, 設問)
        End Function
        
        Public Function AddRange設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) As System.Threading.Tasks.Task(Of 設問()) Implements IDalrorioCloudService.AddRange設問Async
            Return MyBase.Channel.AddRange設問Async(NID, NPWD, 設問)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 設問 object.
        ''' </summary>
        Public Sub Delete設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) Implements IDalrorioCloudService.Delete設問
            MyBase.Channel.Delete設問(NID, NPWD, 設問)
        End Sub
        
        Public Function Delete設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete設問Async
            Return MyBase.Channel.Delete設問Async(NID, NPWD, 設問)
        End Function
        
        ''' <summary>
        ''' Forwards the array named 設問c in one request.
        ''' </summary>
        Public Sub DeleteRange設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問c() As 設問) Implements IDalrorioCloudService.DeleteRange設問
            MyBase.Channel.DeleteRange設問(NID, NPWD, 設問c)
        End Sub
        
        Public Function DeleteRange設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問c() As 設問) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange設問Async
            Return MyBase.Channel.DeleteRange設問Async(NID, NPWD, 設問c)
        End Function
        
        ''' <summary>
        ''' Addresses 設問 by the 科目ID and 問題ID pair, sending no 設問 object.
        ''' </summary>
        Public Sub Clear設問(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear設問
            MyBase.Channel.Clear設問(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問Async
            Return MyBase.Channel.Clear設問Async(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID; no 問題ID narrows the call.
        ''' </summary>
        Public Sub Clear設問By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear設問By科目ID
            MyBase.Channel.Clear設問By科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear設問By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問By科目IDAsync
            Return MyBase.Channel.Clear設問By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns every 設問判定 the reply carries for the 科目ID.
        ''' </summary>
        Public Function Get設問判定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問判定() Implements IDalrorioCloudService.Get設問判定By科目ID
            Return MyBase.Channel.Get設問判定By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get設問判定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問判定()) Implements IDalrorioCloudService.Get設問判定By科目IDAsync
            Return MyBase.Channel.Get設問判定By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 設問判定 object in full.
        ''' </summary>
        Public Sub Update設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) Implements IDalrorioCloudService.Update設問判定
            MyBase.Channel.Update設問判定(NID, NPWD, 設問判定)
        End Sub
        
        Public Function Update設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update設問判定Async
            Return MyBase.Channel.Update設問判定Async(NID, NPWD, 設問判定)
        End Function
        
        ''' <summary>
        ''' Updates several 設問判定 in a single message.
        ''' </summary>
        Public Sub UpdateRange設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) Implements IDalrorioCloudService.UpdateRange設問判定
            MyBase.Channel.UpdateRange設問判定(NID, NPWD, 設問判定)
        End Sub
        
        Public Function UpdateRange設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange設問判定Async
            Return MyBase.Channel.UpdateRange設問判定Async(NID, NPWD, 設問判定)
        End Function
        
        ''' <summary>
        ''' Read the returned 設問判定 rather than the argument for any value the reply supplies.
        ''' </summary>
        Public Function Add設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As 設問判定 Implements IDalrorioCloudService.Add設問判定
            Return MyBase.Channel.Add設問判定(NID, NPWD, 設問判定)
        End Function
        
        Public Function Add設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As System.Threading.Tasks.Task(Of 設問判定) Implements IDalrorioCloudService.Add設問判定Async
            Return MyBase.Channel.Add設問判定Async(NID, NPWD, 設問判定)
        End Function
        
        ''' <summary>
        ''' The reply's 設問判定() comes back unchanged.
        ''' </summary>
        Public Function AddRange設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) As 設問判定() Implements IDalrorioCloudService.AddRange設問判定
            Return MyBase.Channel.AddRange設問判定(NID, NPWD, 設問判定)
        End Function
        
        Public Function AddRange設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) As System.Threading.Tasks.Task(Of 設問判定()) Implements IDalrorioCloudService.AddRange設問判定Async
            Return MyBase.Channel.AddRange設問判定Async(NID, NPWD, 設問判定)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 設問判定 object.
        ''' </summary>
        Public Sub Delete設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) Implements IDalrorioCloudService.Delete設問判定
            MyBase.Channel.Delete設問判定(NID, NPWD, 設問判定)
        End Sub
        
        Public Function Delete設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete設問判定Async
            Return MyBase.Channel.Delete設問判定Async(NID, NPWD, 設問判定)
        End Function
        
        ''' <summary>
        ''' Forwards the array named 設問判定c unchanged.
        ''' </summary>
        Public Sub DeleteRange設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定c() As 設問判定) Implements IDalrorioCloudService.DeleteRange設問判定
            MyBase.Channel.DeleteRange設問判定(NID, NPWD, 設問判定c)
        End Sub
        
        Public Function DeleteRange設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定c() As 設問判定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange設問判定Async
            Return MyBase.Channel.DeleteRange設問判定Async(NID, NPWD, 設問判定c)
        End Function
        
        ''' <summary>
        ''' Sends the 科目ID and 問題ID pair; Integer 問題ID values such as 0 go out as given.
        ''' </summary>
        Public Sub Clear設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear設問判定
            MyBase.Channel.Clear設問判定(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問判定Async
            Return MyBase.Channel.Clear設問判定Async(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID for 設問判定.
        ''' </summary>
        Public Sub Clear設問判定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear設問判定By科目ID
            MyBase.Channel.Clear設問判定By科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear設問判定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問判定By科目IDAsync
            Return MyBase.Channel.Clear設問判定By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 設問基準 for one 科目ID in one reply.
        ''' </summary>
        Public Function Get設問基準By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問基準() Implements IDalrorioCloudService.Get設問基準By科目ID
            Return MyBase.Channel.Get設問基準By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get設問基準By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問基準()) Implements IDalrorioCloudService.Get設問基準By科目IDAsync
            Return MyBase.Channel.Get設問基準By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 設問基準 in full for update.
        ''' </summary>
        Public Sub Update設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) Implements IDalrorioCloudService.Update設問基準
            MyBase.Channel.Update設問基準(NID, NPWD, 設問基準)
        End Sub
        
        Public Function Update設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update設問基準Async
            Return MyBase.Channel.Update設問基準Async(NID, NPWD, 設問基準)
        End Function
        
        Public Sub UpdateRange設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) Implements IDalrorioCloudService.UpdateRange設問基準
            MyBase.Channel.UpdateRange設問基準(NID, NPWD, 設問基準)
        End Sub
        
        Public Function UpdateRange設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange設問基準Async
            Return MyBase.Channel.UpdateRange設問基準Async(NID, NPWD, 設問基準)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 設問基準.
        ''' </summary>
        Public Function Add設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As 設問基準 Implements IDalrorioCloudService.Add設問基準
            Return MyBase.Channel.Add設問基準(NID, NPWD, 設問基準)
        End Function
        
        Public Function Add設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As System.Threading.Tasks.Task(Of 設問基準) Implements IDalrorioCloudService.Add設問基準Async
            Return MyBase.Channel.Add設問基準Async(NID, NPWD, 設問基準)
        End Function
        
        Public Function AddRange設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) As 設問基準() Implements IDalrorioCloudService.AddRange設問基準
            Return MyBase.Channel.AddRange設問基準(NID, NPWD, 設問基準)
        End Function
        
        Public Function AddRange設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) As System.Threading.Tasks.Task(Of 設問基準()) Implements IDalrorioCloudService.AddRange設問基準Async
            Return MyBase.Channel.AddRange設問基準Async(NID, NPWD, 設問基準)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 設問基準 object.
        ''' </summary>
        Public Sub Delete設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) Implements IDalrorioCloudService.Delete設問基準
            MyBase.Channel.Delete設問基準(NID, NPWD, 設問基準)
        End Sub
        
        Public Function Delete設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete設問基準Async
            Return MyBase.Channel.Delete設問基準Async(NID, NPWD, 設問基準)
        End Function
        
        ''' <summary>
        ''' Forwards the array named 設問基準c in one request.
        ''' </summary>
        Public Sub DeleteRange設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準c() As 設問基準) Implements IDalrorioCloudService.DeleteRange設問基準
            MyBase.Channel.DeleteRange設問基準(NID, NPWD, 設問基準c)
        End Sub
        
        Public Function DeleteRange設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準c() As 設問基準) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange設問基準Async
            Return MyBase.Channel.DeleteRange設問基準Async(NID, NPWD, 設問基準c)
        End Function
        
        ''' <summary>
        ''' Sends the 科目ID and 問題ID pair with no object.
        ''' </summary>
        Public Sub Clear設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear設問基準
            MyBase.Channel.Clear設問基準(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問基準Async
            Return MyBase.Channel.Clear設問基準Async(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID for 設問基準.
        ''' </summary>
        Public Sub Clear設問基準By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear設問基準By科目ID
            MyBase.Channel.Clear設問基準By科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear設問基準By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問基準By科目IDAsync
            Return MyBase.Channel.Clear設問基準By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 設問設定 for one 科目ID.
        ''' </summary>
        Public Function Get設問設定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問設定() Implements IDalrorioCloudService.Get設問設定By科目ID
            Return MyBase.Channel.Get設問設定By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get設問設定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問設定()) Implements IDalrorioCloudService.Get設問設定By科目IDAsync
            Return MyBase.Channel.Get設問設定By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 設問設定 in full for update.
        ''' </summary>
        Public Sub Update設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) Implements IDalrorioCloudService.Update設問設定
            MyBase.Channel.Update設問設定(NID, NPWD, 設問設定)
        End Sub
        
        Public Function Update設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update設問設定Async
            Return MyBase.Channel.Update設問設定Async(NID, NPWD, 設問設定)
        End Function
        
        Public Sub UpdateRange設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) Implements IDalrorioCloudService.UpdateRange設問設定
            MyBase.Channel.UpdateRange設問設定(NID, NPWD, 設問設定)
        End Sub
        
        Public Function UpdateRange設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange設問設定Async
            Return MyBase.Channel.UpdateRange設問設定Async(NID, NPWD, 設問設定)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 設問設定.
        ''' </summary>
        Public Function Add設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As 設問設定 Implements IDalrorioCloudService.Add設問設定
            Return MyBase.Channel.Add設問設定(NID, NPWD, 設問設定)
        End Function
        
        Public Function Add設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As System.Threading.Tasks.Task(Of 設問設定) Implements IDalrorioCloudService.Add設問設定Async
            Return MyBase.Channel.Add設問設定Async(NID, NPWD, 設問設定)
        End Function
        
        Public Function AddRange設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) As 設問設定() Implements IDalrorioCloudService.AddRange設問設定
            Return MyBase.Channel.AddRange設問設定(NID, NPWD, 設問設定)
        End Function
        
        Public Function AddRange設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) As System.Threading.Tasks.Task(Of 設問設定()) Implements IDalrorioCloudService.AddRange設問設定Async
            Return MyBase.Channel.AddRange設問設定Async(NID, NPWD, 設問設定)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 設問設定 object.
        ''' </summary>
        Public Sub Delete設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) Implements IDalrorioCloudService.Delete設問設定
            MyBase.Channel.Delete設問設定(NID, NPWD, 設問設定)
        End Sub
        
        Public Function Delete設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete設問設定Async
            Return MyBase.Channel.Delete設問設定Async(NID, NPWD, 設問設定)
        End Function
        
        Public Sub DeleteRange設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定c() As 設問設定) Implements IDalrorioCloudService.DeleteRange設問設定
            MyBase.Channel.DeleteRange設問設定(NID, NPWD, 設問設定c)
        End Sub
        
        Public Function DeleteRange設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定c() As 設問設定) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange設問設定Async
            Return MyBase.Channel.DeleteRange設問設定Async(NID, NPWD, 設問設定c)
        End Function
        
        ''' <summary>
        ''' Sends the 科目ID and 問題ID pair for 設問設定.
        ''' </summary>
        Public Sub Clear設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear設問設定
            MyBase.Channel.Clear設問設定(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問設定Async
            Return MyBase.Channel.Clear設問設定Async(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID for 設問設定.
        ''' </summary>
        Public Sub Clear設問設定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear設問設定By科目ID
            MyBase.Channel.Clear設問設定By科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear設問設定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear設問設定By科目IDAsync
            Return MyBase.Channel.Clear設問設定By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 問題スライド for one 科目ID.
        ''' </summary>
        Public Function Get問題スライドBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 問題スライド() Implements IDalrorioCloudService.Get問題スライドBy科目ID
            Return MyBase.Channel.Get問題スライドBy科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get問題スライドBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 問題スライド()) Implements IDalrorioCloudService.Get問題スライドBy科目IDAsync
            Return MyBase.Channel.Get問題スライドBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 問題スライド in full for update.
        ''' </summary>
        Public Sub Update問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) Implements IDalrorioCloudService.Update問題スライド
            MyBase.Channel.Update問題スライド(NID, NPWD, 問題スライド)
        End Sub
        
        Public Function Update問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update問題スライドAsync
            Return MyBase.Channel.Update問題スライドAsync(NID, NPWD, 問題スライド)
        End Function
        
        Public Sub UpdateRange問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) Implements IDalrorioCloudService.UpdateRange問題スライド
            MyBase.Channel.UpdateRange問題スライド(NID, NPWD, 問題スライド)
        End Sub
        
        Public Function UpdateRange問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange問題スライドAsync
            Return MyBase.Channel.UpdateRange問題スライドAsync(NID, NPWD, 問題スライド)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 問題スライド.
        ''' </summary>
        Public Function Add問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As 問題スライド Implements IDalrorioCloudService.Add問題スライド
            Return MyBase.Channel.Add問題スライド(NID, NPWD, 問題スライド)
        End Function
        
        Public Function Add問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As System.Threading.Tasks.Task(Of 問題スライド) Implements IDalrorioCloudService.Add問題スライドAsync
            Return MyBase.Channel.Add問題スライドAsync(NID, NPWD, 問題スライド)
        End Function
        
        Public Function AddRange問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) As 問題スライド() Implements IDalrorioCloudService.AddRange問題スライド
            Return MyBase.Channel.AddRange問題スライド(NID, NPWD, 問題スライド)
        End Function
        
        Public Function AddRange問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) As System.Threading.Tasks.Task(Of 問題スライド()) Implements IDalrorioCloudService.AddRange問題スライドAsync
            Return MyBase.Channel.AddRange問題スライドAsync(NID, NPWD, 問題スライド)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 問題スライド object.
        ''' </summary>
        Public Sub Delete問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) Implements IDalrorioCloudService.Delete問題スライド
            MyBase.Channel.Delete問題スライド(NID, NPWD, 問題スライド)
        End Sub
        
        Public Function Delete問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete問題スライドAsync
            Return MyBase.Channel.Delete問題スライドAsync(NID, NPWD, 問題スライド)
        End Function
        
        Public Sub DeleteRange問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライドc() As 問題スライド) Implements IDalrorioCloudService.DeleteRange問題スライド
            MyBase.Channel.DeleteRange問題スライド(NID, NPWD, 問題スライドc)
        End Sub
        
        Public Function DeleteRange問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライドc() As 問題スライド) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange問題スライドAsync
            Return MyBase.Channel.DeleteRange問題スライドAsync(NID, NPWD, 問題スライドc)
        End Function
        
        ''' <summary>
        ''' Sends the 科目ID and 問題ID pair for 問題スライド.
        ''' </summary>
        Public Sub Clear問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear問題スライド
            MyBase.Channel.Clear問題スライド(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear問題スライドAsync
            Return MyBase.Channel.Clear問題スライドAsync(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID for 問題スライド.
        ''' </summary>
        Public Sub Clear問題スライドBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear問題スライドBy科目ID
            MyBase.Channel.Clear問題スライドBy科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear問題スライドBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear問題スライドBy科目IDAsync
            Return MyBase.Channel.Clear問題スライドBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 問題エリア for one 科目ID.
        ''' </summary>
        Public Function Get問題エリアBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 問題エリア() Implements IDalrorioCloudService.Get問題エリアBy科目ID
            Return MyBase.Channel.Get問題エリアBy科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get問題エリアBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 問題エリア()) Implements IDalrorioCloudService.Get問題エリアBy科目IDAsync
            Return MyBase.Channel.Get問題エリアBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 問題エリア in full for update.
        ''' </summary>
        Public Sub Update問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) Implements IDalrorioCloudService.Update問題エリア
            MyBase.Channel.Update問題エリア(NID, NPWD, 問題エリア)
        End Sub
        
        Public Function Update問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update問題エリアAsync
            Return MyBase.Channel.Update問題エリアAsync(NID, NPWD, 問題エリア)
        End Function
        
        Public Sub UpdateRange問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) Implements IDalrorioCloudService.UpdateRange問題エリア
            MyBase.Channel.UpdateRange問題エリア(NID, NPWD, 問題エリア)
        End Sub
        
        Public Function UpdateRange問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange問題エリアAsync
            Return MyBase.Channel.UpdateRange問題エリアAsync(NID, NPWD, 問題エリア)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 問題エリア.
        ''' </summary>
        Public Function Add問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As 問題エリア Implements IDalrorioCloudService.Add問題エリア
            Return MyBase.Channel.Add問題エリア(NID, NPWD, 問題エリア)
        End Function
        
        Public Function Add問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As System.Threading.Tasks.Task(Of 問題エリア) Implements IDalrorioCloudService.Add問題エリアAsync
            Return MyBase.Channel.Add問題エリアAsync(NID, NPWD, 問題エリア)
        End Function
        
        Public Function AddRange問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) As 問題エリア() Implements IDalrorioCloudService.AddRange問題エリア
            Return MyBase.Channel.AddRange問題エリア(NID, NPWD, 問題エリア)
        End Function
        
        Public Function AddRange問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) As System.Threading.Tasks.Task(Of 問題エリア()) Implements IDalrorioCloudService.AddRange問題エリアAsync
            Return MyBase.Channel.AddRange問題エリアAsync(NID, NPWD, 問題エリア)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 問題エリア object.
        ''' </summary>
        Public Sub Delete問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) Implements IDalrorioCloudService.Delete問題エリア
            MyBase.Channel.Delete問題エリア(NID, NPWD, 問題エリア)
        End Sub
        
        Public Function Delete問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete問題エリアAsync
            Return MyBase.Channel.Delete問題エリアAsync(NID, NPWD, 問題エリア)
        End Function
        
        Public Sub DeleteRange問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリアc() As 問題エリア) Implements IDalrorioCloudService.DeleteRange問題エリア
            MyBase.Channel.DeleteRange問題エリア(NID, NPWD, 問題エリアc)
        End Sub
        
        Public Function DeleteRange問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリアc() As 問題エリア) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange問題エリアAsync
            Return MyBase.Channel.DeleteRange問題エリアAsync(NID, NPWD, 問題エリアc)
        End Function
        
        ''' <summary>
        ''' Sends the 科目ID and 問題ID pair for 問題エリア.
        ''' </summary>
        Public Sub Clear問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear問題エリア
            MyBase.Channel.Clear問題エリア(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear問題エリアAsync
            Return MyBase.Channel.Clear問題エリアAsync(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID for 問題エリア.
        ''' </summary>
        Public Sub Clear問題エリアBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear問題エリアBy科目ID
            MyBase.Channel.Clear問題エリアBy科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear問題エリアBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear問題エリアBy科目IDAsync
            Return MyBase.Channel.Clear問題エリアBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 学習分野 for one 科目ID.
        ''' </summary>
        Public Function Get学習分野By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 学習分野() Implements IDalrorioCloudService.Get学習分野By科目ID
            Return MyBase.Channel.Get学習分野By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get学習分野By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 学習分野()) Implements IDalrorioCloudService.Get学習分野By科目IDAsync
            Return MyBase.Channel.Get学習分野By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 学習分野 in full for update.
        ''' </summary>
        Public Sub Update学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) Implements IDalrorioCloudService.Update学習分野
            MyBase.Channel.Update学習分野(NID, NPWD, 学習分野)
        End Sub
        
        Public Function Update学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update学習分野Async
            Return MyBase.Channel.Update学習分野Async(NID, NPWD, 学習分野)
        End Function
        
        Public Sub UpdateRange学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) Implements IDalrorioCloudService.UpdateRange学習分野
            MyBase.Channel.UpdateRange学習分野(NID, NPWD, 学習分野)
        End Sub
        
        Public Function UpdateRange学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange学習分野Async
            Return MyBase.Channel.UpdateRange学習分野Async(NID, NPWD, 学習分野)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 学習分野.
        ''' </summary>
        Public Function Add学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As 学習分野 Implements IDalrorioCloudService.Add学習分野
            Return MyBase.Channel.Add学習分野(NID, NPWD, 学習分野)
        End Function
        
        Public Function Add学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As System.Threading.Tasks.Task(Of 学習分野) Implements IDalrorioCloudService.Add学習分野Async
            Return MyBase.Channel.Add学習分野Async(NID, NPWD, 学習分野)
        End Function
        
        Public Function AddRange学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) As 学習分野() Implements IDalrorioCloudService.AddRange学習分野
            Return MyBase.Channel.AddRange学習分野(NID, NPWD, 学習分野)
        End Function
        
        Public Function AddRange学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) As System.Threading.Tasks.Task(Of 学習分野()) Implements IDalrorioCloudService.AddRange学習分野Async
            Return MyBase.Channel.AddRange学習分野Async(NID, NPWD, 学習分野)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 学習分野 object.
        ''' </summary>
        Public Sub Delete学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) Implements IDalrorioCloudService.Delete学習分野
            MyBase.Channel.Delete学習分野(NID, NPWD, 学習分野)
        End Sub
        
        Public Function Delete学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete学習分野Async
            Return MyBase.Channel.Delete学習分野Async(NID, NPWD, 学習分野)
        End Function
        
        Public Sub DeleteRange学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野c() As 学習分野) Implements IDalrorioCloudService.DeleteRange学習分野
            MyBase.Channel.DeleteRange学習分野(NID, NPWD, 学習分野c)
        End Sub
        
        Public Function DeleteRange学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野c() As 学習分野) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange学習分野Async
            Return MyBase.Channel.DeleteRange学習分野Async(NID, NPWD, 学習分野c)
        End Function
        
        ''' <summary>
        ''' Clear学習分野 takes only 科目ID and no 問題ID, and it is the only Clear member for 学習分野 here;
        ''' there is no separate By科目ID form.
        ''' </summary>
        Public Sub Clear学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear学習分野
            MyBase.Channel.Clear学習分野(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear学習分野Async
            Return MyBase.Channel.Clear学習分野Async(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 評価スキル for one 科目ID.
        ''' </summary>
        Public Function Get評価スキルBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 評価スキル() Implements IDalrorioCloudService.Get評価スキルBy科目ID
            Return MyBase.Channel.Get評価スキルBy科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get評価スキルBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 評価スキル()) Implements IDalrorioCloudService.Get評価スキルBy科目IDAsync
            Return MyBase.Channel.Get評価スキルBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 評価スキル in full for update.
        ''' </summary>
        Public Sub Update評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル) Implements IDalrorioCloudService.Update評価スキル
            MyBase.Channel.Update評価スキル(NID, NPWD, 評価スキル)
        End Sub
        
        Public Function Update評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update評価スキルAsync
            Return MyBase.Channel.Update評価スキルAsync(NID, NPWD, 評価スキル)
        End Function
        
        Public Sub UpdateRange評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) Implements IDalrorioCloudService.UpdateRange評価スキル
            MyBase.Channel.UpdateRange評価スキル(NID, NPWD, 評価スキル)
        End Sub
        
        Public Function UpdateRange評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange評価スキルAsync
            Return MyBase.Channel.UpdateRange評価スキルAsync(NID, NPWD, 評価スキル)
        End Function
        
        ''' <summary>
        ''' The parameter named 学習分野 is typed 評価スキル and is forwarded as the 評価スキル argument; it has
        ''' no tie to the 学習分野 members.
        ''' </summary>
        Public Function Add評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 評価スキル) As 評価スキル Implements IDalrorioCloudService.Add評価スキル
            Return MyBase.Channel.Add評価スキル(NID, NPWD, 学習分野)
        End Function
        
        ''' <summary>
        ''' Same naming as Add評価スキル: the 評価スキル value arrives in a parameter called 学習分野 and is
        ''' forwarded unchanged.
        ''' </summary>
        Public Function Add評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 評価スキル) As System.Threading.Tasks.Task(Of 評価スキル) Implements IDalrorioCloudService.Add評価スキルAsync
            Return MyBase.Channel.Add評価スキルAsync(NID, NPWD, 学習分野)
        End Function
        
        Public Function AddRange評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) As 評価スキル() Implements IDalrorioCloudService.AddRange評価スキル
            Return MyBase.Channel.AddRange評価スキル(NID, NPWD, 評価スキル)
        End Function
        
        Public Function AddRange評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) As System.Threading.Tasks.Task(Of 評価スキル()) Implements IDalrorioCloudService.AddRange評価スキルAsync
            Return MyBase.Channel.AddRange評価スキルAsync(NID, NPWD, 評価スキル)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 評価スキル object.
        ''' </summary>
        Public Sub Delete評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル) Implements IDalrorioCloudService.Delete評価スキル
            MyBase.Channel.Delete評価スキル(NID, NPWD, 評価スキル)
        End Sub
        
        Public Function Delete評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete評価スキルAsync
            Return MyBase.Channel.Delete評価スキルAsync(NID, NPWD, 評価スキル)
        End Function
        
        Public Sub DeleteRange評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキルc() As 評価スキル) Implements IDalrorioCloudService.DeleteRange評価スキル
            MyBase.Channel.DeleteRange評価スキル(NID, NPWD, 評価スキルc)
        End Sub
        
        Public Function DeleteRange評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキルc() As 評価スキル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange評価スキルAsync
            Return MyBase.Channel.DeleteRange評価スキルAsync(NID, NPWD, 評価スキルc)
        End Function
        
        ''' <summary>
        ''' Like Clear学習分野, this Clear takes 科目ID alone.
        ''' </summary>
        Public Sub Clear評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear評価スキル
            MyBase.Channel.Clear評価スキル(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear評価スキルAsync
            Return MyBase.Channel.Clear評価スキルAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 評価タスク for one 科目ID.
        ''' </summary>
        Public Function Get評価タスクBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 評価タスク() Implements IDalrorioCloudService.Get評価タスクBy科目ID
            Return MyBase.Channel.Get評価タスクBy科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get評価タスクBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 評価タスク()) Implements IDalrorioCloudService.Get評価タスクBy科目IDAsync
            Return MyBase.Channel.Get評価タスクBy科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 評価タスク in full for update.
        ''' </summary>
        Public Sub Update評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) Implements IDalrorioCloudService.Update評価タスク
            MyBase.Channel.Update評価タスク(NID, NPWD, 評価タスク)
        End Sub
        
        Public Function Update評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update評価タスクAsync
            Return MyBase.Channel.Update評価タスクAsync(NID, NPWD, 評価タスク)
        End Function
        
        Public Sub UpdateRange評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) Implements IDalrorioCloudService.UpdateRange評価タスク
            MyBase.Channel.UpdateRange評価タスク(NID, NPWD, 評価タスク)
        End Sub
        
        Public Function UpdateRange評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange評価タスクAsync
            Return MyBase.Channel.UpdateRange評価タスクAsync(NID, NPWD, 評価タスク)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 評価タスク.
        ''' </summary>
        Public Function Add評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As 評価タスク Implements IDalrorioCloudService.Add評価タスク
            Return MyBase.Channel.Add評価タスク(NID, NPWD, 評価タスク)
        End Function
        
        Public Function Add評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As System.Threading.Tasks.Task(Of 評価タスク) Implements IDalrorioCloudService.Add評価タスクAsync
            Return MyBase.Channel.Add評価タスクAsync(NID, NPWD, 評価タスク)
        End Function
        
        Public Function AddRange評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) As 評価タスク() Implements IDalrorioCloudService.AddRange評価タスク
            Return MyBase.Channel.AddRange評価タスク(NID, NPWD, 評価タスク)
        End Function
        
        Public Function AddRange評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) As System.Threading.Tasks.Task(Of 評価タスク()) Implements IDalrorioCloudService.AddRange評価タスクAsync
            Return MyBase.Channel.AddRange評価タスクAsync(NID, NPWD, 評価タスク)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 評価タスク object.
        ''' </summary>
        Public Sub Delete評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) Implements IDalrorioCloudService.Delete評価タスク
            MyBase.Channel.Delete評価タスク(NID, NPWD, 評価タスク)
        End Sub
        
        Public Function Delete評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete評価タスクAsync
            Return MyBase.Channel.Delete評価タスクAsync(NID, NPWD, 評価タスク)
        End Function
        
        Public Sub DeleteRange評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスクc() As 評価タスク) Implements IDalrorioCloudService.DeleteRange評価タスク
            MyBase.Channel.DeleteRange評価タスク(NID, NPWD, 評価タスクc)
        End Sub
        
        Public Function DeleteRange評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスクc() As 評価タスク) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange評価タスクAsync
            Return MyBase.Channel.DeleteRange評価タスクAsync(NID, NPWD, 評価タスクc)
        End Function
        
        ''' <summary>
        ''' Takes 科目ID alone, as do the Clear members for 学習分野 and 評価スキル.
        ''' </summary>
        Public Sub Clear評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear評価タスク
            MyBase.Channel.Clear評価タスク(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear評価タスクAsync
            Return MyBase.Channel.Clear評価タスクAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Returns all 関連問題 for one 科目ID.
        ''' </summary>
        Public Function Get関連問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 関連問題() Implements IDalrorioCloudService.Get関連問題By科目ID
            Return MyBase.Channel.Get関連問題By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get関連問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 関連問題()) Implements IDalrorioCloudService.Get関連問題By科目IDAsync
            Return MyBase.Channel.Get関連問題By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Sends one 関連問題 in full for update.
        ''' </summary>
        Public Sub Update関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) Implements IDalrorioCloudService.Update関連問題
            MyBase.Channel.Update関連問題(NID, NPWD, 関連問題)
        End Sub
        
        Public Function Update関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Update関連問題Async
            Return MyBase.Channel.Update関連問題Async(NID, NPWD, 関連問題)
        End Function
        
        Public Sub UpdateRange関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) Implements IDalrorioCloudService.UpdateRange関連問題
            MyBase.Channel.UpdateRange関連問題(NID, NPWD, 関連問題)
        End Sub
        
        Public Function UpdateRange関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRange関連問題Async
            Return MyBase.Channel.UpdateRange関連問題Async(NID, NPWD, 関連問題)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built 関連問題.
        ''' </summary>
        Public Function Add関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As 関連問題 Implements IDalrorioCloudService.Add関連問題
            Return MyBase.Channel.Add関連問題(NID, NPWD, 関連問題)
        End Function
        
        Public Function Add関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As System.Threading.Tasks.Task(Of 関連問題) Implements IDalrorioCloudService.Add関連問題Async
            Return MyBase.Channel.Add関連問題Async(NID, NPWD, 関連問題)
        End Function
        
        Public Function AddRange関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) As 関連問題() Implements IDalrorioCloudService.AddRange関連問題
            Return MyBase.Channel.AddRange関連問題(NID, NPWD, 関連問題)
        End Function
        
        Public Function AddRange関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) As System.Threading.Tasks.Task(Of 関連問題()) Implements IDalrorioCloudService.AddRange関連問題Async
            Return MyBase.Channel.AddRange関連問題Async(NID, NPWD, 関連問題)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole 関連問題 object.
        ''' </summary>
        Public Sub Delete関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) Implements IDalrorioCloudService.Delete関連問題
            MyBase.Channel.Delete関連問題(NID, NPWD, 関連問題)
        End Sub
        
        Public Function Delete関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Delete関連問題Async
            Return MyBase.Channel.Delete関連問題Async(NID, NPWD, 関連問題)
        End Function
        
        Public Sub DeleteRange関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題c() As 関連問題) Implements IDalrorioCloudService.DeleteRange関連問題
            MyBase.Channel.DeleteRange関連問題(NID, NPWD, 関連問題c)
        End Sub
        
        Public Function DeleteRange関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題c() As 関連問題) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRange関連問題Async
            Return MyBase.Channel.DeleteRange関連問題Async(NID, NPWD, 関連問題c)
        End Function
        
        ''' <summary>
        ''' Sends the 科目ID and 問題ID pair for 関連問題.
        ''' </summary>
        Public Sub Clear関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) Implements IDalrorioCloudService.Clear関連問題
            MyBase.Channel.Clear関連問題(NID, NPWD, 科目ID, 問題ID)
        End Sub
        
        Public Function Clear関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear関連問題Async
            Return MyBase.Channel.Clear関連問題Async(NID, NPWD, 科目ID, 問題ID)
        End Function
        
        ''' <summary>
        ''' Sends only 科目ID for 関連問題.
        ''' </summary>
        Public Sub Clear関連問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) Implements IDalrorioCloudService.Clear関連問題By科目ID
            MyBase.Channel.Clear関連問題By科目ID(NID, NPWD, 科目ID)
        End Sub
        
        Public Function Clear関連問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task Implements IDalrorioCloudService.Clear関連問題By科目IDAsync
            Return MyBase.Channel.Clear関連問題By科目IDAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Combines an UpdateType value, one 科目ID and a nullable 最新同期時刻. Nothing for 最新同期時刻 is sent
        ''' as a null value, not as Date's default value, so the service receives no time at all.
        ''' </summary>
        Public Function Getアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート区分 As UpdateType, ByVal 科目ID As String, ByVal 最新同期時刻 As System.Nullable(Of Date)) As アップデート() Implements IDalrorioCloudService.Getアップデート
            Return MyBase.Channel.Getアップデート(NID, NPWD, アップデート区分, 科目ID, 最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Forwards the same three filters. The UpdateType argument travels as the enum value the
        ''' caller passed, with no local check.
        ''' </summary>
        Public Function GetアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート区分 As UpdateType, ByVal 科目ID As String, ByVal 最新同期時刻 As System.Nullable(Of Date)) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.GetアップデートAsync
            Return MyBase.Channel.GetアップデートAsync(NID, NPWD, アップデート区分, 科目ID, 最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Takes a 科目ID array and no time, so unlike Getアップデート it cannot limit results by a last
        ''' sync time.
        ''' </summary>
        Public Function GetアップデートAll(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As アップデート() Implements IDalrorioCloudService.GetアップデートAll
            Return MyBase.Channel.GetアップデートAll(NID, NPWD, 科目ID)
        End Function
        
        Public Function GetアップデートAllAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.GetアップデートAllAsync
            Return MyBase.Channel.GetアップデートAllAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Takes the same 科目ID array as GetアップデートAll and returns the same type. The two differ only
        ''' in which service operation is invoked, so any difference in their results comes from the
        ''' service.
        ''' </summary>
        Public Function GetアップデートAll重複なし(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As アップデート() Implements IDalrorioCloudService.GetアップデートAll重複なし
            Return MyBase.Channel.GetアップデートAll重複なし(NID, NPWD, 科目ID)
        End Function
        
        Public Function GetアップデートAll重複なしAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.GetアップデートAll重複なしAsync
            Return MyBase.Channel.GetアップデートAll重複なしAsync(NID, NPWD, 科目ID)
        End Function
        
        ''' <summary>
        ''' Each dictionary entry pairs a 科目ID key with a nullable 最新同期時刻. For example, key A with
        ''' Nothing and key B with a time send two entries, one with a null time. An absent key is
        ''' not sent at all, which differs from a key present with Nothing.
        ''' </summary>
        Public Function Get自動アップデート(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As アップデート() Implements IDalrorioCloudService.Get自動アップデート
            Return MyBase.Channel.Get自動アップデート(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Dictionary keys are unique, so one request cannot carry two times for the same 科目ID.
        ''' </summary>
        Public Function Get自動アップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.Get自動アップデートAsync
            Return MyBase.Channel.Get自動アップデートAsync(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Takes the same dictionary as Get自動アップデート but invokes a separate operation; any
        ''' difference in results comes from the service.
        ''' </summary>
        Public Function Get自動アップデート_メッセージ用(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As アップデート() Implements IDalrorioCloudService.Get自動アップデート_メッセージ用
            Return MyBase.Channel.Get自動アップデート_メッセージ用(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        Public Function Get自動アップデート_メッセージ用Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.Get自動アップデート_メッセージ用Async
            Return MyBase.Channel.Get自動アップデート_メッセージ用Async(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Takes only the credentials, so no subject or time filter is sent.
        ''' </summary>
        Public Function Get自動アップデートAll(ByVal NID As String, ByVal NPWD As String) As アップデート() Implements IDalrorioCloudService.Get自動アップデートAll
            Return MyBase.Channel.Get自動アップデートAll(NID, NPWD)
        End Function
        
        Public Function Get自動アップデートAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.Get自動アップデートAllAsync
            Return MyBase.Channel.Get自動アップデートAllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Uses the same dictionary shape as Get自動アップデート; only the invoked operation differs.
        ''' </summary>
        Public Function Get準自動アップデート(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As アップデート() Implements IDalrorioCloudService.Get準自動アップデート
            Return MyBase.Channel.Get準自動アップデート(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        Public Function Get準自動アップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.Get準自動アップデートAsync
            Return MyBase.Channel.Get準自動アップデートAsync(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Same parameters as Get準自動アップデート, sent to a separate operation.
        ''' </summary>
        Public Function Get準自動アップデート_メッセージ用(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As アップデート() Implements IDalrorioCloudService.Get準自動アップデート_メッセージ用
            Return MyBase.Channel.Get準自動アップデート_メッセージ用(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        Public Function Get準自動アップデート_メッセージ用Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, System.Nullable(Of Date))) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.Get準自動アップデート_メッセージ用Async
            Return MyBase.Channel.Get準自動アップデート_メッセージ用Async(NID, NPWD, 科目ID_最新同期時刻)
        End Function
        
        ''' <summary>
        ''' Sends one アップデート in full for update.
        ''' </summary>
        Public Sub Updateアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) Implements IDalrorioCloudService.Updateアップデート
            MyBase.Channel.Updateアップデート(NID, NPWD, アップデート)
        End Sub
        
        Public Function UpdateアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateアップデートAsync
            Return MyBase.Channel.UpdateアップデートAsync(NID, NPWD, アップデート)
        End Function
        
        ''' <summary>
        ''' Updates several アップデート in a single message.
        ''' </summary>
        Public Sub UpdateRangeアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) Implements IDalrorioCloudService.UpdateRangeアップデート
            MyBase.Channel.UpdateRangeアップデート(NID, NPWD, アップデート)
        End Sub
        
        Public Function UpdateRangeアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRangeアップデートAsync
            Return MyBase.Channel.UpdateRangeアップデートAsync(NID, NPWD, アップデート)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built アップデート.
        ''' </summary>
        Public Function Addアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As アップデート Implements IDalrorioCloudService.Addアップデート
            Return MyBase.Channel.Addアップデート(NID, NPWD, アップデート)
        End Function
        
        Public Function AddアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As System.Threading.Tasks.Task(Of アップデート) Implements IDalrorioCloudService.AddアップデートAsync
            Return MyBase.Channel.AddアップデートAsync(NID, NPWD, アップデート)
        End Function
        
        ''' <summary>
        ''' The reply's アップデート() comes back without a check against the input array.
        ''' </summary>
        Public Function AddRangeアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) As アップデート() Implements IDalrorioCloudService.AddRangeアップデート
            Return MyBase.Channel.AddRangeアップデート(NID, NPWD, アップデート)
        End Function
        
        Public Function AddRangeアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) As System.Threading.Tasks.Task(Of アップデート()) Implements IDalrorioCloudService.AddRangeアップデートAsync
            Return MyBase.Channel.AddRangeアップデートAsync(NID, NPWD, アップデート)
        End Function
        
        ''' <summary>
        ''' Deletes by the whole アップデート object.
        ''' </summary>
        Public Sub Deleteアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) Implements IDalrorioCloudService.Deleteアップデート
            MyBase.Channel.Deleteアップデート(NID, NPWD, アップデート)
        End Sub
        
        Public Function DeleteアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteアップデートAsync
            Return MyBase.Channel.DeleteアップデートAsync(NID, NPWD, アップデート)
        End Function
        
        ''' <summary>
        ''' Forwards the array named アップデートc in one request.
        ''' </summary>
        Public Sub DeleteRangeアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデートc() As アップデート) Implements IDalrorioCloudService.DeleteRangeアップデート
            MyBase.Channel.DeleteRangeアップデート(NID, NPWD, アップデートc)
        End Sub
        
        Public Function DeleteRangeアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデートc() As アップデート) As System.Threading.Tasks.Task Implements IDalrorioCloudService.DeleteRangeアップデートAsync
            Return MyBase.Channel.DeleteRangeアップデートAsync(NID, NPWD, アップデートc)
        End Function
        
        ''' <summary>
        ''' After the two credential strings come eight values in a fixed order, six of them
        ''' Integer: 発行数, シリアルNO桁数, 製品ID, ライセンス数, 販売先ID, 販売価格. Swapping two of those at a call site
        ''' still compiles but sends wrong values, so named arguments help. The client does not
        ''' compare the length of the returned シリアル() with 発行数.
        ''' </summary>
        Public Function Publishシリアル(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean) As シリアル() Implements IDalrorioCloudService.Publishシリアル
            Return MyBase.Channel.Publishシリアル(NID, NPWD, 発行数, シリアルNO桁数, 製品ID, ライセンス数, 販売先ID, 販売価格, 備考, クラウド)
        End Function
        
        ''' <summary>
        ''' Forwards the same ten arguments in the same order, and the Task resolves to the reply's
        ''' シリアル().
        ''' </summary>
        Public Function PublishシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean) As System.Threading.Tasks.Task(Of シリアル()) Implements IDalrorioCloudService.PublishシリアルAsync
            Return MyBase.Channel.PublishシリアルAsync(NID, NPWD, 発行数, シリアルNO桁数, 製品ID, ライセンス数, 販売先ID, 販売価格, 備考, クラウド)
        End Function
        
        ''' <summary>
        ''' Adds an eleventh argument, ProductID, a String kept apart from the Integer 製品ID. Both
        ''' are forwarded, and this class neither relates them nor checks one against the other.
        ''' </summary>
        Public Function PublishシリアルWithProductID(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean, ByVal ProductID As String) As シリアル() Implements IDalrorioCloudService.PublishシリアルWithProductID
            Return MyBase.Channel.PublishシリアルWithProductID(NID, NPWD, 発行数, シリアルNO桁数, 製品ID, ライセンス数, 販売先ID, 販売価格, 備考, クラウド, ProductID)
        End Function
        
        Public Function PublishシリアルWithProductIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean, ByVal ProductID As String) As System.Threading.Tasks.Task(Of シリアル()) Implements IDalrorioCloudService.PublishシリアルWithProductIDAsync
            Return MyBase.Channel.PublishシリアルWithProductIDAsync(NID, NPWD, 発行数, シリアルNO桁数, 製品ID, ライセンス数, 販売先ID, 販売価格, 備考, クラウド, ProductID)
        End Function
        
        ''' <summary>
        ''' Returns a single シリアル for one シリアルNO, whereas Get認証ByシリアルNO returns an array for the
        ''' same key. A missing entry comes back as whatever the reply holds, possibly Nothing.
        ''' </summary>
        Public Function GetシリアルByシリアルNO(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As シリアル Implements IDalrorioCloudService.GetシリアルByシリアルNO
            Return MyBase.Channel.GetシリアルByシリアルNO(NID, NPWD, シリアルNO)
        End Function
        
        Public Function GetシリアルByシリアルNOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As System.Threading.Tasks.Task(Of シリアル) Implements IDalrorioCloudService.GetシリアルByシリアルNOAsync
            Return MyBase.Channel.GetシリアルByシリアルNOAsync(NID, NPWD, シリアルNO)
        End Function
        
        ''' <summary>
        ''' The bounds are named シリアル管理NOFrom and シリアル管理NOTo and are sent unchecked, just like the
        ''' bounds of GetRange認証Byシリアル管理NO.
        ''' </summary>
        Public Function GetRangeシリアルByシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOFrom As Integer, ByVal シリアル管理NOTo As Integer) As シリアル() Implements IDalrorioCloudService.GetRangeシリアルByシリアル管理NO
            Return MyBase.Channel.GetRangeシリアルByシリアル管理NO(NID, NPWD, シリアル管理NOFrom, シリアル管理NOTo)
        End Function
        
        Public Function GetRangeシリアルByシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOFrom As Integer, ByVal シリアル管理NOTo As Integer) As System.Threading.Tasks.Task(Of シリアル()) Implements IDalrorioCloudService.GetRangeシリアルByシリアル管理NOAsync
            Return MyBase.Channel.GetRangeシリアルByシリアル管理NOAsync(NID, NPWD, シリアル管理NOFrom, シリアル管理NOTo)
        End Function
        
        ''' <summary>
        ''' Looks up a single シリアル by its Integer シリアル管理NO.
        ''' </summary>
        Public Function GetシリアルByシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As シリアル Implements IDalrorioCloudService.GetシリアルByシリアル管理NO
            Return MyBase.Channel.GetシリアルByシリアル管理NO(NID, NPWD, シリアル管理NO)
        End Function
        
        Public Function GetシリアルByシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As System.Threading.Tasks.Task(Of シリアル) Implements IDalrorioCloudService.GetシリアルByシリアル管理NOAsync
            Return MyBase.Channel.GetシリアルByシリアル管理NOAsync(NID, NPWD, シリアル管理NO)
        End Function
        
        ''' <summary>
        ''' Sends 備考 exactly as given, with no trimming; how the service matches it is decided
        ''' there.
        ''' </summary>
        Public Function GetシリアルBy備考(ByVal NID As String, ByVal NPWD As String, ByVal 備考 As String) As シリアル() Implements IDalrorioCloudService.GetシリアルBy備考
            Return MyBase.Channel.GetシリアルBy備考(NID, NPWD, 備考)
        End Function
        
        Public Function GetシリアルBy備考Async(ByVal NID As String, ByVal NPWD As String, ByVal 備考 As String) As System.Threading.Tasks.Task(Of シリアル()) Implements IDalrorioCloudService.GetシリアルBy備考Async
            Return MyBase.Channel.GetシリアルBy備考Async(NID, NPWD, 備考)
        End Function
        
        ''' <summary>
        ''' Lists the シリアル records tied to an Integer 販売先ID, the same key that Get販売先 takes.
        ''' </summary>
        Public Function GetシリアルBy販売先ID(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As シリアル() Implements IDalrorioCloudService.GetシリアルBy販売先ID
            Return MyBase.Channel.GetシリアルBy販売先ID(NID, NPWD, 販売先ID)
        End Function
        
        Public Function GetシリアルBy販売先IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As System.Threading.Tasks.Task(Of シリアル()) Implements IDalrorioCloudService.GetシリアルBy販売先IDAsync
            Return MyBase.Channel.GetシリアルBy販売先IDAsync(NID, NPWD, 販売先ID)
        End Function
        
        ''' <summary>
        ''' Returns every シリアルNO as a String() in one reply, so the size of that list is limited by
        ''' the binding's received-message limit.
        ''' </summary>
        Public Function GetシリアルNOAll(ByVal NID As String, ByVal NPWD As String) As String() Implements IDalrorioCloudService.GetシリアルNOAll
            Return MyBase.Channel.GetシリアルNOAll(NID, NPWD)
        End Function
        
        Public Function GetシリアルNOAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of String()) Implements IDalrorioCloudService.GetシリアルNOAllAsync
            Return MyBase.Channel.GetシリアルNOAllAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Sends one シリアル in full for update.
        ''' </summary>
        Public Sub Updateシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) Implements IDalrorioCloudService.Updateシリアル
            MyBase.Channel.Updateシリアル(NID, NPWD, シリアル)
        End Sub
        
        Public Function UpdateシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateシリアルAsync
            Return MyBase.Channel.UpdateシリアルAsync(NID, NPWD, シリアル)
        End Function
        
        ''' <summary>
        ''' Updates several シリアル in a single message.
        ''' </summary>
        Public Sub UpdateRangeシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) Implements IDalrorioCloudService.UpdateRangeシリアル
            MyBase.Channel.UpdateRangeシリアル(NID, NPWD, シリアル)
        End Sub
        
        Public Function UpdateRangeシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As System.Threading.Tasks.Task Implements IDalrorioCloudService.UpdateRangeシリアルAsync
            Return MyBase.Channel.UpdateRangeシリアルAsync(NID, NPWD, シリアル)
        End Function
        
        ''' <summary>
        ''' Returns a separate, reply-built シリアル.
        ''' </summary>
        Public Function Addシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As シリアル Implements IDalrorioCloudService.Addシリアル
            Return MyBase.Channel.Addシリアル(NID, NPWD, シリアル)
        End Function
        
        Public Function AddシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As System.Threading.Tasks.Task(Of シリアル) Implements IDalrorioCloudService.AddシリアルAsync
            Return MyBase.Channel.AddシリアルAsync(NID, NPWD, シリアル)
        End Function
        
        ''' <summary>
        ''' Deleteシリアル and DeleteRangeシリアル sit at the start of the class, apart from the other シリアル
        ''' members.
        ''' </summary>
        Public Function AddRangeシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As シリアル() Implements IDalrorioCloudService.AddRangeシリアル
            Return MyBase.Channel.AddRangeシリアル(NID, NPWD, シリアル)
        End Function
        
        Public Function AddRangeシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As System.Threading.Tasks.Task(Of シリアル()) Implements IDalrorioCloudService.AddRangeシリアルAsync
            Return MyBase.Channel.AddRangeシリアルAsync(NID, NPWD, シリアル)
        End Function
        
        ''' <summary>
        ''' Takes only the credentials and returns all 科目バージョン from one reply.
        ''' </summary>
        Public Function Get科目バージョン(ByVal NID As String, ByVal NPWD As String) As 科目バージョン() Implements IDalrorioCloudService.Get科目バージョン
            Return MyBase.Channel.Get科目バージョン(NID, NPWD)
        End Function
        
        Public Function Get科目バージョンAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 科目バージョン()) Implements IDalrorioCloudService.Get科目バージョンAsync
            Return MyBase.Channel.Get科目バージョンAsync(NID, NPWD)
        End Function
        
        ''' <summary>
        ''' Only read access exists for 共有問題 in this class: there is no Add, Update, Delete or Clear
        ''' member for it.
        ''' </summary>
        Public Function Get共有問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 共有問題() Implements IDalrorioCloudService.Get共有問題By科目ID
            Return MyBase.Channel.Get共有問題By科目ID(NID, NPWD, 科目ID)
        End Function
        
        Public Function Get共有問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 共有問題()) Implements IDalrorioCloudService.Get共有問題By科目IDAsync
            Return MyBase.Channel.Get共有問題By科目IDAsync(NID, NPWD, 科目ID)
        End Function
    End Class
End Namespace
