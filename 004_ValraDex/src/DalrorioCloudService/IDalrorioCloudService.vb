' Declares the WCF service contract through which the client reads, adds, updates, deletes and
' bulk-clears many record types, issues シリアル records and queries アップデート records from a remote
' service. Every operation takes NID and NPWD as its first two arguments, so the credentials
' travel with each call; the contract declares no separate sign-in operation and requires no call
' order. Each operation comes as a blocking form and a Task-returning Async form that share one
' Action and ReplyAction, so WCF treats each pair as a single operation that sends the same
' request message. Records move as serialized copies of the data types in this namespace, sent as
' single objects or arrays and returned the same way. Option Strict and Option Explicit make
' argument types and declarations checked at compile time against these signatures.
Option Strict On
Option Explicit On


Namespace DalrorioCloudService
    
    ''' <summary>
    ''' ConfigurationName is the string a client endpoint's contract setting must match exactly,
    ''' including the namespace prefix, or the channel factory cannot find its endpoint. No
    ''' Namespace is given on ServiceContract, so WCF's default contract namespace is used, and
    ''' every Action below is that namespace plus the interface name plus the operation name. Any
    ''' change here must be mirrored on the service, because WCF dispatches incoming messages by
    ''' Action string, not by method name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="DalrorioCloudService.IDalrorioCloudService")>  _
    Public Interface IDalrorioCloudService
        
        ''' <summary>
        ''' Deleteシリアル takes a whole シリアル object rather than a key, so the caller needs a fetched or
        ''' built instance first. It is a Sub but still declares a ReplyAction and is not marked
        ''' one-way, so the call blocks until the service answers, and a service fault is raised in
        ''' the caller as an exception rather than being lost.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Deleteシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteシリアルResponse")>  _
        Sub Deleteシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル)
        
        ''' <summary>
        ''' Because this Async form shares Deleteシリアル's Action and ReplyAction, it produces the
        ''' identical request message. The returned Task completes when the reply arrives and
        ''' becomes faulted when the service faults, so the caller must await or observe it to see
        ''' errors at all.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Deleteシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteシリアルResponse")>  _
        Function DeleteシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' DeleteRangeシリアル sends the whole array in one message. A large batch is therefore limited
        ''' by the message size quotas of the binding in use, not by anything in this signature, and
        ''' a single fault is the only failure signal for the whole batch because the Sub returns no
        ''' per-item result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRangeシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRangeシリアルResponse")>  _
        Sub DeleteRangeシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル)
        
        ''' <summary>
        ''' The Task form of DeleteRangeシリアル is useful for large batches, since the request and
        ''' reply for the whole array can take long enough to block a UI thread if the synchronous
        ''' form is used.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRangeシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRangeシリアルResponse")>  _
        Function DeleteRangeシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get認証ByシリアルNO looks up by the string serial number but returns an array, so the contract
        ''' allows one シリアルNO to yield several 認証 records. Callers should handle both Nothing and a
        ''' zero-length array, since either deserializes cleanly into this return type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get認証ByシリアルNO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get認証ByシリアルNOResponse")>  _
        Function Get認証ByシリアルNO(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As 認証()
        
        ''' <summary>
        ''' The Task(Of 認証()) result carries the same array the blocking form returns; awaiting it
        ''' rethrows any communication or fault exception from the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get認証ByシリアルNO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get認証ByシリアルNOResponse")>  _
        Function Get認証ByシリアルNOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As System.Threading.Tasks.Task(Of 認証())
        
        ''' <summary>
        ''' GetRange認証ByシリアルNO batches the lookup: one message carries all the serial numbers and
        ''' one flat 認証 array comes back. The reply has no grouping by input, so a caller that needs
        ''' results per number must regroup them using fields of 認証 itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRange認証ByシリアルNO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRange認証ByシリアルNOResponse")>  _
        Function GetRange認証ByシリアルNO(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO() As String) As 認証()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRange認証ByシリアルNO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRange認証ByシリアルNOResponse")>  _
        Function GetRange認証ByシリアルNOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO() As String) As System.Threading.Tasks.Task(Of 認証())
        
        ''' <summary>
        ''' Get認証Byシリアル管理NO keys on the Integer シリアル管理NO instead of the string シリアルNO. Under Option
        ''' Strict a String cannot be passed here without an explicit conversion, so the two kinds
        ''' of key cannot be mixed up silently at compile time.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get認証Byシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get認証Byシリアル管理NOResponse")>  _
        Function Get認証Byシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As 認証()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get認証Byシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get認証Byシリアル管理NOResponse")>  _
        Function Get認証Byシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As System.Threading.Tasks.Task(Of 認証())
        
        ''' <summary>
        ''' The names シリアル管理NOfrom and シリアル管理NOto become element names in the request body, so their
        ''' exact spelling, including lowercase "from" and "to", must be kept;
        ''' GetRangeシリアルByシリアル管理NO further down spells its bounds with capitals, and the two must
        ''' not be unified.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRange認証Byシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRange認証Byシリアル管理NOResponse")>  _
        Function GetRange認証Byシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOfrom As Integer, ByVal シリアル管理NOto As Integer) As 認証()
        
        ''' <summary>
        ''' The async range query is bound to the same Action as the blocking one, so the parameter
        ''' names above apply here too and must match character for character.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRange認証Byシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRange認証Byシリアル管理NOResponse")>  _
        Function GetRange認証Byシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOfrom As Integer, ByVal シリアル管理NOto As Integer) As System.Threading.Tasks.Task(Of 認証())
        
        ''' <summary>
        ''' Update認証 sends a full 認証 object, so every data member the type serializes is
        ''' transmitted, not only changed fields. As a request-reply Sub it returns nothing but
        ''' still blocks until the service replies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update認証Response")>  _
        Sub Update認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update認証Response")>  _
        Function Update認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange認証 trades one round trip per record for one message for the whole array; the
        ''' Sub returns no per-item outcome, so a fault is the only signal and it covers the call as
        ''' a whole.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange認証Response")>  _
        Sub UpdateRange認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange認証Response")>  _
        Function UpdateRange認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add認証 returns a 認証 that is a separate object deserialized from the reply, so any values
        ''' the service set while storing it appear only on the returned instance, never on the
        ''' argument. Callers should continue with the returned object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add認証Response")>  _
        Function Add認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As 認証
        
        ''' <summary>
        ''' The Task(Of 認証) result is likewise a fresh deserialized copy; the argument passed in is
        ''' left as it was.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add認証Response")>  _
        Function Add認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As System.Threading.Tasks.Task(Of 認証)
        
        ''' <summary>
        ''' AddRange認証 returns an array, but nothing in the signature fixes its order or length
        ''' relative to the input, so pairing results with inputs by position relies on how the
        ''' service builds its reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange認証Response")>  _
        Function AddRange認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As 認証()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange認証Response")>  _
        Function AddRange認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As System.Threading.Tasks.Task(Of 認証())
        
        ''' <summary>
        ''' Delete認証 identifies the record by sending the whole object; which of its members the
        ''' service uses to find the record is decided on the service side, so the caller should
        ''' pass an object obtained from a Get call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete認証Response")>  _
        Sub Delete認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete認証Response")>  _
        Function Delete認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証 As 認証) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' DeleteRange認証 removes many 認証 records in one request-reply exchange; an empty array is
        ''' still a valid request body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange認証Response")>  _
        Sub DeleteRange認証(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange認証", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange認証Response")>  _
        Function DeleteRange認証Async(ByVal NID As String, ByVal NPWD As String, ByVal 認証() As 認証) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get製品All takes only NID and NPWD, so it has no filter or paging parameters and the
        ''' complete result arrives in one reply; its size is bounded by the binding's receive quota
        ''' on the client side.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get製品All", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get製品AllResponse")>  _
        Function Get製品All(ByVal NID As String, ByVal NPWD As String) As 製品()
        
        ''' <summary>
        ''' The async form suits this unfiltered read, since a long list can take noticeable time to
        ''' transfer and deserialize.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get製品All", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get製品AllResponse")>  _
        Function Get製品AllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 製品())
        
        ''' <summary>
        ''' Get製品 takes an Integer 製品ID and returns a single 製品 rather than an array; a
        ''' reference-type result can arrive as Nothing, so the caller should check before using it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get製品Response")>  _
        Function Get製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID As Integer) As 製品
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get製品Response")>  _
        Function Get製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID As Integer) As System.Threading.Tasks.Task(Of 製品)
        
        ''' <summary>
        ''' Update製品 sends the whole 製品 object and returns nothing; success is signalled only by the
        ''' call returning without an exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update製品Response")>  _
        Sub Update製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update製品Response")>  _
        Function Update製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange製品 sends every element of the array in one message; a Nothing element is
        ''' serialized as a nil entry, and its handling depends on the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange製品Response")>  _
        Sub UpdateRange製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange製品Response")>  _
        Function UpdateRange製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add製品 returns the stored 製品 as a new deserialized object; keep that result instead of
        ''' the argument if later calls need values the service filled in.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add製品Response")>  _
        Function Add製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As 製品
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add製品Response")>  _
        Function Add製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As System.Threading.Tasks.Task(Of 製品)
        
        ''' <summary>
        ''' AddRange製品 is the batch form of Add製品, with the same rule that the returned objects, not
        ''' the inputs, reflect the service's copy.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange製品Response")>  _
        Function AddRange製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As 製品()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange製品Response")>  _
        Function AddRange製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As System.Threading.Tasks.Task(Of 製品())
        
        ''' <summary>
        ''' Delete製品 is request-reply like the other deletes, so a failure on the service reaches
        ''' the caller as a fault exception.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete製品Response")>  _
        Sub Delete製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete製品Response")>  _
        Function Delete製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品 As 製品) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' DeleteRange製品 removes a batch in one message; 製品 has no key-based Clear operation, so
        ''' bulk removal always goes through the objects themselves.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange製品Response")>  _
        Sub DeleteRange製品(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange製品", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange製品Response")>  _
        Function DeleteRange製品Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品() As 製品) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get販売先All, like Get製品All, returns the full list with no filter arguments in a single
        ''' reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get販売先All", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get販売先AllResponse")>  _
        Function Get販売先All(ByVal NID As String, ByVal NPWD As String) As 販売先()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get販売先All", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get販売先AllResponse")>  _
        Function Get販売先AllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 販売先())
        
        ''' <summary>
        ''' Get販売先 returns one 販売先 for an Integer 販売先ID; that same Integer key type is used by
        ''' Publishシリアル and GetシリアルBy販売先ID, so IDs read here can be passed straight to those calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get販売先Response")>  _
        Function Get販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As 販売先
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get販売先Response")>  _
        Function Get販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As System.Threading.Tasks.Task(Of 販売先)
        
        ''' <summary>
        ''' Update販売先 overwrites with the full object sent; the caller should start from a freshly
        ''' fetched 販売先 so stale members are not sent back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update販売先Response")>  _
        Sub Update販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update販売先Response")>  _
        Function Update販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange販売先 sends all records in a single message, so one oversized batch fails as a
        ''' whole against the binding quota rather than partly.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange販売先Response")>  _
        Sub UpdateRange販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange販売先Response")>  _
        Function UpdateRange販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add販売先 returns the stored 販売先 as a separate deserialized instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add販売先Response")>  _
        Function Add販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As 販売先
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add販売先Response")>  _
        Function Add販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As System.Threading.Tasks.Task(Of 販売先)
        
        ''' <summary>
        ''' AddRange販売先 returns an array; align results to inputs by their content, since the
        ''' signature does not tie positions together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange販売先Response")>  _
        Function AddRange販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As 販売先()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange販売先Response")>  _
        Function AddRange販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As System.Threading.Tasks.Task(Of 販売先())
        
        ''' <summary>
        ''' Delete販売先 sends the whole 販売先 object and blocks until the service replies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete販売先Response")>  _
        Sub Delete販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete販売先Response")>  _
        Function Delete販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先 As 販売先) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' DeleteRange販売先 is the batch form; it returns nothing, so the caller cannot tell from the
        ''' result which elements were affected.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange販売先Response")>  _
        Sub DeleteRange販売先(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange販売先", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange販売先Response")>  _
        Function DeleteRange販売先Async(ByVal NID As String, ByVal NPWD As String, ByVal 販売先() As 販売先) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Getアイテム uses a two-part key: the String 科目ID and the Integer 問題ID must both be given,
        ''' and a single アイテム comes back. The String key is not checked here, so an empty or Nothing
        ''' 科目ID is sent as is.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Getアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアイテムResponse")>  _
        Function Getアイテム(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As アイテム
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Getアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアイテムResponse")>  _
        Function GetアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task(Of アイテム)
        
        ''' <summary>
        ''' GetRangeアイテム takes one 科目ID with an array of 問題ID, so every requested item must share
        ''' that 科目ID. For example, fetching items 1, 2 and 3 of subject "A" and item 4 of subject
        ''' "B" takes two calls, ("A", {1, 2, 3}) and ("B", {4}), or one GetRangeアイテムBy科目ID call for
        ''' whole subjects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテムResponse")>  _
        Function GetRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID() As Integer) As アイテム()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテムResponse")>  _
        Function GetRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID() As Integer) As System.Threading.Tasks.Task(Of アイテム())
        
        ''' <summary>
        ''' GetアイテムBy科目ID returns every アイテム under one 科目ID in a single reply, with no paging.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetアイテムBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアイテムBy科目IDResponse")>  _
        Function GetアイテムBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As アイテム()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetアイテムBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアイテムBy科目IDResponse")>  _
        Function GetアイテムBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of アイテム())
        
        ''' <summary>
        ''' GetRangeアイテムBy科目ID takes an array of 科目ID and returns one flat アイテム array; results from
        ''' different subjects are not separated in the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテムBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテムBy科目IDResponse")>  _
        Function GetRangeアイテムBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As アイテム()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテムBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeアイテムBy科目IDResponse")>  _
        Function GetRangeアイテムBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of アイテム())
        
        ''' <summary>
        ''' Updateアイテム sends a complete アイテム; its key members must identify an existing record for
        ''' the service to match it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Updateアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateアイテムResponse")>  _
        Sub Updateアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Updateアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateアイテムResponse")>  _
        Function UpdateアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRangeアイテム carries the whole array in one message and returns no per-item outcome.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアイテムResponse")>  _
        Sub UpdateRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアイテムResponse")>  _
        Function UpdateRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Addアイテム returns the stored アイテム as a new object; use it, not the argument, afterwards.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Addアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddアイテムResponse")>  _
        Function Addアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As アイテム
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Addアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddアイテムResponse")>  _
        Function AddアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As System.Threading.Tasks.Task(Of アイテム)
        
        ''' <summary>
        ''' AddRangeアイテム is the batch form of Addアイテム and returns an array of deserialized copies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRangeアイテムResponse")>  _
        Function AddRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As アイテム()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRangeアイテムResponse")>  _
        Function AddRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As System.Threading.Tasks.Task(Of アイテム())
        
        ''' <summary>
        ''' Deleteアイテム passes the full object; unlike the question-related groups further down, アイテム
        ''' has no key-based Clear operation.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Deleteアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteアイテムResponse")>  _
        Sub Deleteアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Deleteアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteアイテムResponse")>  _
        Function DeleteアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム As アイテム) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' DeleteRangeアイテム deletes a batch of アイテム objects in one request-reply exchange.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアイテムResponse")>  _
        Sub DeleteRangeアイテム(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアイテム", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアイテムResponse")>  _
        Function DeleteRangeアイテムAsync(ByVal NID As String, ByVal NPWD As String, ByVal アイテム() As アイテム) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' GetDLファイル takes no filter beyond the credentials, so it returns every DLファイル in one
        ''' reply. DLファイル has no Range operations, so batch changes need one call per record.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetDLファイルResponse")>  _
        Function GetDLファイル(ByVal NID As String, ByVal NPWD As String) As DLファイル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetDLファイルResponse")>  _
        Function GetDLファイルAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of DLファイル())
        
        ''' <summary>
        ''' UpdateDLファイル sends the full DLファイル; for several files the caller loops, and each
        ''' iteration is a separate round trip.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateDLファイルResponse")>  _
        Sub UpdateDLファイル(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateDLファイルResponse")>  _
        Function UpdateDLファイルAsync(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' AddDLファイル returns the stored DLファイル as a separate deserialized object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddDLファイルResponse")>  _
        Function AddDLファイル(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As DLファイル
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddDLファイルResponse")>  _
        Function AddDLファイルAsync(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As System.Threading.Tasks.Task(Of DLファイル)
        
        ''' <summary>
        ''' DeleteDLファイル is request-reply, so the call does not return until the service has
        ''' answered.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteDLファイルResponse")>  _
        Sub DeleteDLファイル(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteDLファイル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteDLファイルResponse")>  _
        Function DeleteDLファイルAsync(ByVal NID As String, ByVal NPWD As String, ByVal DLファイル As DLファイル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' GetActivateInfo期間指定 takes Date? bounds, so either can be passed as Nothing, which is
        ''' serialized as an explicit nil element rather than as a default Date. A Date value is
        ''' written with its DateTimeKind: a Local value carries the machine's offset, so callers in
        ''' different time zones send different instants for the same wall-clock time.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetActivateInfo期間指定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetActivateInfo期間指定Response")>  _
        Function GetActivateInfo期間指定(ByVal NID As String, ByVal NPWD As String, ByVal startDate As Date?, ByVal endDate As Date?) As ActivateInfo()
        
        ''' <summary>
        ''' The async form takes the same nullable bounds; a Date passed here is boxed into Date? by
        ''' Visual Basic's widening conversion, so Option Strict does not require an explicit cast.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetActivateInfo期間指定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetActivateInfo期間指定Response")>  _
        Function GetActivateInfo期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal startDate As Date?, ByVal endDate As Date?) As System.Threading.Tasks.Task(Of ActivateInfo())
        
        ''' <summary>
        ''' GetActivateInfoBy製品ID期間指定 narrows the same period query by an array of Integer 製品ID, and
        ''' returns one flat ActivateInfo array for all of them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetActivateInfoBy製品ID期間指定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetActivateInfoBy製品ID期間指定Response")>  _
        Function GetActivateInfoBy製品ID期間指定(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID() As Integer, ByVal startDate As Date?, ByVal endDate As Date?) As ActivateInfo()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetActivateInfoBy製品ID期間指定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetActivateInfoBy製品ID期間指定Response")>  _
        Function GetActivateInfoBy製品ID期間指定Async(ByVal NID As String, ByVal NPWD As String, ByVal 製品ID() As Integer, ByVal startDate As Date?, ByVal endDate As Date?) As System.Threading.Tasks.Task(Of ActivateInfo())
        
        ''' <summary>
        ''' GetRangeQuestionDataBy問題ID returns one QuestionData object, not an array, for a whole
        ''' array of 問題ID within a single 科目ID. The parameter name 問題IDc is an element name in the
        ''' message body and must stay as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionDataBy問題ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionDataBy問題IDResponse")>  _
        Function GetRangeQuestionDataBy問題ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題IDc() As Integer) As QuestionData
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionDataBy問題ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionDataBy問題IDResponse")>  _
        Function GetRangeQuestionDataBy問題IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題IDc() As Integer) As System.Threading.Tasks.Task(Of QuestionData)
        
        ''' <summary>
        ''' GetQuestionData returns one QuestionData for a single 科目ID; the range forms return the
        ''' same single-object shape.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetQuestionData", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetQuestionDataResponse")>  _
        Function GetQuestionData(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As QuestionData
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetQuestionData", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetQuestionDataResponse")>  _
        Function GetQuestionDataAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of QuestionData)
        
        ''' <summary>
        ''' GetRangeQuestionData accepts several 科目ID but still returns a single QuestionData, so
        ''' data for all requested subjects arrives inside one object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionData", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionDataResponse")>  _
        Function GetRangeQuestionData(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As QuestionData
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionData", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeQuestionDataResponse")>  _
        Function GetRangeQuestionDataAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of QuestionData)
        
        ''' <summary>
        ''' Get問題By科目ID returns all 問題 of one subject; it is the only whole-subject read for 問題, and
        ''' GetRange問題By科目ID is its multi-subject form.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get問題By科目IDResponse")>  _
        Function Get問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 問題()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get問題By科目IDResponse")>  _
        Function Get問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 問題())
        
        ''' <summary>
        ''' GetRange問題By科目ID takes an array of 科目ID and returns a flat 問題 array, in one message
        ''' whose size depends on how many subjects are asked for.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRange問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRange問題By科目IDResponse")>  _
        Function GetRange問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As 問題()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRange問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRange問題By科目IDResponse")>  _
        Function GetRange問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of 問題())
        
        ''' <summary>
        ''' Update問題 sends a full 問題 object and returns nothing; the key members inside it decide
        ''' which stored record is replaced.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update問題Response")>  _
        Sub Update問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update問題Response")>  _
        Function Update問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange問題 updates many 問題 in one exchange with no per-item result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題Response")>  _
        Sub UpdateRange問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題Response")>  _
        Function UpdateRange問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add問題 returns the stored 問題 as a separate object from the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add問題Response")>  _
        Function Add問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As 問題
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add問題Response")>  _
        Function Add問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As System.Threading.Tasks.Task(Of 問題)
        
        ''' <summary>
        ''' AddRange問題 returns deserialized copies of the added records as an array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange問題Response")>  _
        Function AddRange問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) As 問題()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange問題Response")>  _
        Function AddRange問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題() As 問題) As System.Threading.Tasks.Task(Of 問題())
        
        ''' <summary>
        ''' Delete問題 removes one record by sending the object itself.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete問題Response")>  _
        Sub Delete問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete問題Response")>  _
        Function Delete問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題 As 問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter here is named 問題c, not 問題; the name is part of the message body, so it
        ''' must match the service exactly and cannot be renamed to line up with the Update and Add
        ''' forms.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題Response")>  _
        Sub DeleteRange問題(ByVal NID As String, ByVal NPWD As String, ByVal 問題c() As 問題)
        
        ''' <summary>
        ''' The async DeleteRange問題 keeps the same 問題c parameter name because it produces the same
        ''' message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題Response")>  _
        Function DeleteRange問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 問題c() As 問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear問題 removes by key instead of by object: a String 科目ID and an Integer 問題ID, so no
        ''' fetched 問題 is needed. Clear問題By科目ID below drops the 問題ID to act on a whole subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題Response")>  _
        Sub Clear問題(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題Response")>  _
        Function Clear問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear問題By科目ID takes only a 科目ID, so one call covers the whole subject; passing the wrong
        ''' 科目ID affects every 問題 under it in a single request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題By科目IDResponse")>  _
        Sub Clear問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        ''' <summary>
        ''' The async form of the whole-subject clear shares its Action, so awaiting it is the only
        ''' way to learn whether the service reported a fault.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題By科目IDResponse")>  _
        Function Clear問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get設問By科目ID is the only read for 設問; there is no single-record or multi-subject Get, so
        ''' callers filter the returned array themselves.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問By科目IDResponse")>  _
        Function Get設問By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問By科目IDResponse")>  _
        Function Get設問By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問())
        
        ''' <summary>
        ''' Update設問 sends one full 設問 object and blocks until the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問Response")>  _
        Sub Update設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問Response")>  _
        Function Update設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange設問 sends the whole array in one message with no per-item outcome.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問Response")>  _
        Sub UpdateRange設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問Response")>  _
        Function UpdateRange設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add設問 returns the service's copy of the new 設問.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問Response")>  _
        Function Add設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As 設問
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問Response")>  _
        Function Add設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As System.Threading.Tasks.Task(Of 設問)
        
        ''' <summary>
        ''' AddRange設問 returns an array of service copies for a batch add.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問Response")>  _
        Function AddRange設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) As 設問()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問Response")>  _
        Function AddRange設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問() As 設問) As System.Threading.Tasks.Task(Of 設問())
        
        ''' <summary>
        ''' Delete設問 removes a single 設問 passed as an object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問Response")>  _
        Sub Delete設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問Response")>  _
        Function Delete設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問 As 設問) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' DeleteRange設問's parameter is 設問c; like 問題c it names the body element and must stay
        ''' unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問Response")>  _
        Sub DeleteRange設問(ByVal NID As String, ByVal NPWD As String, ByVal 設問c() As 設問)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問Response")>  _
        Function DeleteRange設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問c() As 設問) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問 removes 設問 by the pair 科目ID and 問題ID, the same key shape Clear問題 uses, so both
        ''' can be called with the same two values when removing a question and its 設問 together.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問Response")>  _
        Sub Clear設問(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問Response")>  _
        Function Clear設問Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問By科目ID widens the clear to every 設問 of the subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問By科目IDResponse")>  _
        Sub Clear設問By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問By科目IDResponse")>  _
        Function Clear設問By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get設問判定By科目ID returns all 設問判定 of one subject; as with 設問, there is no narrower read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問判定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問判定By科目IDResponse")>  _
        Function Get設問判定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問判定()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問判定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問判定By科目IDResponse")>  _
        Function Get設問判定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問判定())
        
        ''' <summary>
        ''' Update設問判定 replaces one record with the full object sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問判定Response")>  _
        Sub Update設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問判定Response")>  _
        Function Update設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange設問判定 updates a batch in a single message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問判定Response")>  _
        Sub UpdateRange設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問判定Response")>  _
        Function UpdateRange設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add設問判定 returns the stored record as a new deserialized instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問判定Response")>  _
        Function Add設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As 設問判定
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問判定Response")>  _
        Function Add設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As System.Threading.Tasks.Task(Of 設問判定)
        
        ''' <summary>
        ''' AddRange設問判定 is the batch add and returns an array of copies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問判定Response")>  _
        Function AddRange設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) As 設問判定()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問判定Response")>  _
        Function AddRange設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定() As 設問判定) As System.Threading.Tasks.Task(Of 設問判定())
        
        ''' <summary>
        ''' Delete設問判定 deletes by object and waits for the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問判定Response")>  _
        Sub Delete設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問判定Response")>  _
        Function Delete設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定 As 設問判定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The array parameter is named 設問判定c; its spelling is part of the wire format.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問判定Response")>  _
        Sub DeleteRange設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定c() As 設問判定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問判定Response")>  _
        Function DeleteRange設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問判定c() As 設問判定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問判定 uses the 科目ID and 問題ID pair, matching Clear問題 and Clear設問.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問判定Response")>  _
        Sub Clear設問判定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問判定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問判定Response")>  _
        Function Clear設問判定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問判定By科目ID clears 設問判定 for a whole subject in one call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問判定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問判定By科目IDResponse")>  _
        Sub Clear設問判定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問判定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問判定By科目IDResponse")>  _
        Function Clear設問判定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get設問基準By科目ID is the single read for 設問基準, scoped to one subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問基準By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問基準By科目IDResponse")>  _
        Function Get設問基準By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問基準()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問基準By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問基準By科目IDResponse")>  _
        Function Get設問基準By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問基準())
        
        ''' <summary>
        ''' Update設問基準 sends the full 設問基準 object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問基準Response")>  _
        Sub Update設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問基準Response")>  _
        Function Update設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange設問基準 sends all records at once and returns nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問基準Response")>  _
        Sub UpdateRange設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問基準Response")>  _
        Function UpdateRange設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add設問基準 returns a deserialized copy that reflects the stored state.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問基準Response")>  _
        Function Add設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As 設問基準
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問基準Response")>  _
        Function Add設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As System.Threading.Tasks.Task(Of 設問基準)
        
        ''' <summary>
        ''' AddRange設問基準 returns an array; do not assume it lines up by position with the input.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問基準Response")>  _
        Function AddRange設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) As 設問基準()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問基準Response")>  _
        Function AddRange設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準() As 設問基準) As System.Threading.Tasks.Task(Of 設問基準())
        
        ''' <summary>
        ''' Delete設問基準 removes one record passed as an object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問基準Response")>  _
        Sub Delete設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問基準Response")>  _
        Function Delete設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準 As 設問基準) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter name 設問基準c is fixed by the message format and must not be renamed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問基準Response")>  _
        Sub DeleteRange設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準c() As 設問基準)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問基準Response")>  _
        Function DeleteRange設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問基準c() As 設問基準) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問基準 clears by 科目ID and 問題ID rather than by object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問基準Response")>  _
        Sub Clear設問基準(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問基準", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問基準Response")>  _
        Function Clear設問基準Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問基準By科目ID clears a whole subject's 設問基準 in one request.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問基準By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問基準By科目IDResponse")>  _
        Sub Clear設問基準By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問基準By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問基準By科目IDResponse")>  _
        Function Clear設問基準By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get設問設定By科目ID returns every 設問設定 of a subject in one reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問設定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問設定By科目IDResponse")>  _
        Function Get設問設定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 設問設定()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get設問設定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get設問設定By科目IDResponse")>  _
        Function Get設問設定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 設問設定())
        
        ''' <summary>
        ''' Update設問設定 sends one full 設問設定.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問設定Response")>  _
        Sub Update設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update設問設定Response")>  _
        Function Update設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange設問設定 sends a batch in one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問設定Response")>  _
        Sub UpdateRange設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange設問設定Response")>  _
        Function UpdateRange設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add設問設定 returns the stored 設問設定 as a separate object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問設定Response")>  _
        Function Add設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As 設問設定
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add設問設定Response")>  _
        Function Add設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As System.Threading.Tasks.Task(Of 設問設定)
        
        ''' <summary>
        ''' AddRange設問設定 is the batch add with returned copies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問設定Response")>  _
        Function AddRange設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) As 設問設定()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange設問設定Response")>  _
        Function AddRange設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定() As 設問設定) As System.Threading.Tasks.Task(Of 設問設定())
        
        ''' <summary>
        ''' Delete設問設定 deletes one object and blocks for the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問設定Response")>  _
        Sub Delete設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete設問設定Response")>  _
        Function Delete設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定 As 設問設定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter 設問設定c keeps its trailing c because it names the body element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問設定Response")>  _
        Sub DeleteRange設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定c() As 設問設定)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange設問設定Response")>  _
        Function DeleteRange設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 設問設定c() As 設問設定) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問設定 takes the 科目ID and 問題ID key pair shared by the other question-level clears.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問設定Response")>  _
        Sub Clear設問設定(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問設定", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問設定Response")>  _
        Function Clear設問設定Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear設問設定By科目ID clears all 設問設定 of a subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問設定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問設定By科目IDResponse")>  _
        Sub Clear設問設定By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear設問設定By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear設問設定By科目IDResponse")>  _
        Function Clear設問設定By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get問題スライドBy科目ID returns all 問題スライド for a subject; there is no per-question read.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get問題スライドBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get問題スライドBy科目IDResponse")>  _
        Function Get問題スライドBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 問題スライド()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get問題スライドBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get問題スライドBy科目IDResponse")>  _
        Function Get問題スライドBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 問題スライド())
        
        ''' <summary>
        ''' Update問題スライド sends the full 問題スライド object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update問題スライドResponse")>  _
        Sub Update問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update問題スライドResponse")>  _
        Function Update問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange問題スライド updates many in one exchange.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題スライドResponse")>  _
        Sub UpdateRange問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題スライドResponse")>  _
        Function UpdateRange問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add問題スライド returns the stored record as a new instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add問題スライドResponse")>  _
        Function Add問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As 問題スライド
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add問題スライドResponse")>  _
        Function Add問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As System.Threading.Tasks.Task(Of 問題スライド)
        
        ''' <summary>
        ''' AddRange問題スライド returns copies of all added records.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange問題スライドResponse")>  _
        Function AddRange問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) As 問題スライド()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange問題スライドResponse")>  _
        Function AddRange問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド() As 問題スライド) As System.Threading.Tasks.Task(Of 問題スライド())
        
        ''' <summary>
        ''' Delete問題スライド removes a single record by object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete問題スライドResponse")>  _
        Sub Delete問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete問題スライドResponse")>  _
        Function Delete問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライド As 問題スライド) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter is 問題スライドc; renaming it would change the request body.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題スライドResponse")>  _
        Sub DeleteRange問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライドc() As 問題スライド)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題スライドResponse")>  _
        Function DeleteRange問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題スライドc() As 問題スライド) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear問題スライド uses the 科目ID and 問題ID pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題スライドResponse")>  _
        Sub Clear問題スライド(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題スライド", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題スライドResponse")>  _
        Function Clear問題スライドAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear問題スライドBy科目ID removes all 問題スライド of a subject in one call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題スライドBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題スライドBy科目IDResponse")>  _
        Sub Clear問題スライドBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題スライドBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題スライドBy科目IDResponse")>  _
        Function Clear問題スライドBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get問題エリアBy科目ID returns every 問題エリア of one subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get問題エリアBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get問題エリアBy科目IDResponse")>  _
        Function Get問題エリアBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 問題エリア()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get問題エリアBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get問題エリアBy科目IDResponse")>  _
        Function Get問題エリアBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 問題エリア())
        
        ''' <summary>
        ''' Update問題エリア replaces one record with the object sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update問題エリアResponse")>  _
        Sub Update問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update問題エリアResponse")>  _
        Function Update問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange問題エリア sends the whole batch in a single message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題エリアResponse")>  _
        Sub UpdateRange問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange問題エリアResponse")>  _
        Function UpdateRange問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add問題エリア returns the service's copy of the new record.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add問題エリアResponse")>  _
        Function Add問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As 問題エリア
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add問題エリアResponse")>  _
        Function Add問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As System.Threading.Tasks.Task(Of 問題エリア)
        
        ''' <summary>
        ''' AddRange問題エリア returns the added records as an array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange問題エリアResponse")>  _
        Function AddRange問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) As 問題エリア()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange問題エリアResponse")>  _
        Function AddRange問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア() As 問題エリア) As System.Threading.Tasks.Task(Of 問題エリア())
        
        ''' <summary>
        ''' Delete問題エリア deletes one 問題エリア object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete問題エリアResponse")>  _
        Sub Delete問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete問題エリアResponse")>  _
        Function Delete問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリア As 問題エリア) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter name 問題エリアc is part of the message and must be kept.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題エリアResponse")>  _
        Sub DeleteRange問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリアc() As 問題エリア)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange問題エリアResponse")>  _
        Function DeleteRange問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 問題エリアc() As 問題エリア) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear問題エリア clears by the 科目ID and 問題ID pair.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題エリアResponse")>  _
        Sub Clear問題エリア(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題エリア", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題エリアResponse")>  _
        Function Clear問題エリアAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear問題エリアBy科目ID clears every 問題エリア of the subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題エリアBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題エリアBy科目IDResponse")>  _
        Sub Clear問題エリアBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear問題エリアBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear問題エリアBy科目IDResponse")>  _
        Function Clear問題エリアBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get学習分野By科目ID returns all 学習分野 for one subject; 学習分野 is keyed only by subject in this
        ''' contract, with no 問題ID anywhere in its group.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get学習分野By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get学習分野By科目IDResponse")>  _
        Function Get学習分野By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 学習分野()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get学習分野By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get学習分野By科目IDResponse")>  _
        Function Get学習分野By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 学習分野())
        
        ''' <summary>
        ''' Update学習分野 sends one full 学習分野.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update学習分野Response")>  _
        Sub Update学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update学習分野Response")>  _
        Function Update学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange学習分野 updates a batch in one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange学習分野Response")>  _
        Sub UpdateRange学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange学習分野Response")>  _
        Function UpdateRange学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add学習分野 returns the stored 学習分野 as a fresh object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add学習分野Response")>  _
        Function Add学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As 学習分野
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add学習分野Response")>  _
        Function Add学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As System.Threading.Tasks.Task(Of 学習分野)
        
        ''' <summary>
        ''' AddRange学習分野 returns copies of the batch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange学習分野Response")>  _
        Function AddRange学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) As 学習分野()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange学習分野Response")>  _
        Function AddRange学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野() As 学習分野) As System.Threading.Tasks.Task(Of 学習分野())
        
        ''' <summary>
        ''' Delete学習分野 deletes by object and waits for the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete学習分野Response")>  _
        Sub Delete学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete学習分野Response")>  _
        Function Delete学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 学習分野) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter 学習分野c is the element name the service expects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange学習分野Response")>  _
        Sub DeleteRange学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野c() As 学習分野)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange学習分野Response")>  _
        Function DeleteRange学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野c() As 学習分野) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear学習分野 takes only a 科目ID, so despite lacking the By科目ID suffix it has the
        ''' whole-subject scope of the ClearXBy科目ID operations in the question groups; there is no
        ''' per-question clear for 学習分野.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear学習分野Response")>  _
        Sub Clear学習分野(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        ''' <summary>
        ''' The async Clear学習分野 shares the Action above, so it has the same subject-wide scope.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear学習分野", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear学習分野Response")>  _
        Function Clear学習分野Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get評価スキルBy科目ID returns all 評価スキル of a subject in one array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get評価スキルBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get評価スキルBy科目IDResponse")>  _
        Function Get評価スキルBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 評価スキル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get評価スキルBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get評価スキルBy科目IDResponse")>  _
        Function Get評価スキルBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 評価スキル())
        
        ''' <summary>
        ''' Update評価スキル sends the full 評価スキル object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update評価スキルResponse")>  _
        Sub Update評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update評価スキルResponse")>  _
        Function Update評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange評価スキル sends all records at once.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価スキルResponse")>  _
        Sub UpdateRange評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価スキルResponse")>  _
        Function UpdateRange評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add評価スキル's parameter is named 学習分野 although its type is 評価スキル; that name is the body
        ''' element the service reads, so it must stay as written for the message to match.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add評価スキルResponse")>  _
        Function Add評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 評価スキル) As 評価スキル
        
        ''' <summary>
        ''' The async form keeps the same 学習分野 parameter name for the same reason; only the type is
        ''' 評価スキル.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add評価スキルResponse")>  _
        Function Add評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 学習分野 As 評価スキル) As System.Threading.Tasks.Task(Of 評価スキル)
        
        ''' <summary>
        ''' AddRange評価スキル names its parameter 評価スキル, unlike the single add above, so each form must
        ''' keep its own name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange評価スキルResponse")>  _
        Function AddRange評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) As 評価スキル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange評価スキルResponse")>  _
        Function AddRange評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル() As 評価スキル) As System.Threading.Tasks.Task(Of 評価スキル())
        
        ''' <summary>
        ''' Delete評価スキル removes one 評価スキル passed as an object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete評価スキルResponse")>  _
        Sub Delete評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete評価スキルResponse")>  _
        Function Delete評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキル As 評価スキル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter 評価スキルc keeps its trailing c because it names the body element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価スキルResponse")>  _
        Sub DeleteRange評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキルc() As 評価スキル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価スキルResponse")>  _
        Function DeleteRange評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価スキルc() As 評価スキル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear評価スキル takes only a 科目ID, giving it subject-wide scope like Clear学習分野.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear評価スキルResponse")>  _
        Sub Clear評価スキル(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear評価スキル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear評価スキルResponse")>  _
        Function Clear評価スキルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get評価タスクBy科目ID returns every 評価タスク for a subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get評価タスクBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get評価タスクBy科目IDResponse")>  _
        Function Get評価タスクBy科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 評価タスク()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get評価タスクBy科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get評価タスクBy科目IDResponse")>  _
        Function Get評価タスクBy科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 評価タスク())
        
        ''' <summary>
        ''' Update評価タスク sends one full 評価タスク.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update評価タスクResponse")>  _
        Sub Update評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update評価タスクResponse")>  _
        Function Update評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange評価タスク updates a batch in a single exchange.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価タスクResponse")>  _
        Sub UpdateRange評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange評価タスクResponse")>  _
        Function UpdateRange評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add評価タスク returns the stored 評価タスク as a separate instance.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add評価タスクResponse")>  _
        Function Add評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As 評価タスク
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add評価タスクResponse")>  _
        Function Add評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As System.Threading.Tasks.Task(Of 評価タスク)
        
        ''' <summary>
        ''' AddRange評価タスク returns an array of stored copies.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange評価タスクResponse")>  _
        Function AddRange評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) As 評価タスク()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange評価タスクResponse")>  _
        Function AddRange評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク() As 評価タスク) As System.Threading.Tasks.Task(Of 評価タスク())
        
        ''' <summary>
        ''' Delete評価タスク deletes one record by object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete評価タスクResponse")>  _
        Sub Delete評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete評価タスクResponse")>  _
        Function Delete評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスク As 評価タスク) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter name 評価タスクc is fixed by the message format.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価タスクResponse")>  _
        Sub DeleteRange評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスクc() As 評価タスク)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange評価タスクResponse")>  _
        Function DeleteRange評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 評価タスクc() As 評価タスク) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear評価タスク, like the other evaluation groups, clears by 科目ID alone and so acts on the
        ''' whole subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear評価タスクResponse")>  _
        Sub Clear評価タスク(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear評価タスク", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear評価タスクResponse")>  _
        Function Clear評価タスクAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Get関連問題By科目ID returns all 関連問題 of a subject; this group returns to the question-level
        ''' pattern with both a per-question and a whole-subject clear.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get関連問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get関連問題By科目IDResponse")>  _
        Function Get関連問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 関連問題()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get関連問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get関連問題By科目IDResponse")>  _
        Function Get関連問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 関連問題())
        
        ''' <summary>
        ''' Update関連問題 sends one full 関連問題.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update関連問題Response")>  _
        Sub Update関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Update関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Update関連問題Response")>  _
        Function Update関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRange関連問題 sends a batch in one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange関連問題Response")>  _
        Sub UpdateRange関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRange関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRange関連問題Response")>  _
        Function UpdateRange関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Add関連問題 returns the stored record as a new deserialized object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add関連問題Response")>  _
        Function Add関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As 関連問題
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Add関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Add関連問題Response")>  _
        Function Add関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As System.Threading.Tasks.Task(Of 関連問題)
        
        ''' <summary>
        ''' AddRange関連問題 returns copies of the added batch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange関連問題Response")>  _
        Function AddRange関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) As 関連問題()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRange関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRange関連問題Response")>  _
        Function AddRange関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題() As 関連問題) As System.Threading.Tasks.Task(Of 関連問題())
        
        ''' <summary>
        ''' Delete関連問題 removes one object and blocks for the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete関連問題Response")>  _
        Sub Delete関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Delete関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Delete関連問題Response")>  _
        Function Delete関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題 As 関連問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter 関連問題c names the body element and must not be renamed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange関連問題Response")>  _
        Sub DeleteRange関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題c() As 関連問題)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRange関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRange関連問題Response")>  _
        Function DeleteRange関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 関連問題c() As 関連問題) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear関連問題 clears by the 科目ID and 問題ID pair, like Clear問題.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear関連問題Response")>  _
        Sub Clear関連問題(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear関連問題", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear関連問題Response")>  _
        Function Clear関連問題Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String, ByVal 問題ID As Integer) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Clear関連問題By科目ID clears every 関連問題 of the subject.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear関連問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear関連問題By科目IDResponse")>  _
        Sub Clear関連問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Clear関連問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Clear関連問題By科目IDResponse")>  _
        Function Clear関連問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Getアップデート filters by an UpdateType value, a 科目ID and a nullable 最新同期時刻. The enum is
        ''' serialized by member name, so both sides must define the same member names, and Nothing
        ''' for 最新同期時刻 is sent as a nil element.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Getアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアップデートResponse")>  _
        Function Getアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート区分 As UpdateType, ByVal 科目ID As String, ByVal 最新同期時刻 As Date?) As アップデート()
        
        ''' <summary>
        ''' The async form carries the same three filters; a Date passed to 最新同期時刻 keeps its
        ''' DateTimeKind on the wire, so Local and Utc values of the same clock reading describe
        ''' different instants.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Getアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアップデートResponse")>  _
        Function GetアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート区分 As UpdateType, ByVal 科目ID As String, ByVal 最新同期時刻 As Date?) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' GetアップデートAll takes an array of 科目ID and no time or UpdateType filter, returning one flat
        ''' アップデート array for all the subjects.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetアップデートAll", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアップデートAllResponse")>  _
        Function GetアップデートAll(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetアップデートAll", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアップデートAllResponse")>  _
        Function GetアップデートAllAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' GetアップデートAll重複なし has exactly the same parameters and return type as GetアップデートAll, so the
        ''' compiler cannot catch calling one in place of the other; only the Action differs, and it
        ''' alone selects the service behaviour.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetアップデートAll重複なし", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアップデートAll重複なしResponse")>  _
        Function GetアップデートAll重複なし(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetアップデートAll重複なし", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetアップデートAll重複なしResponse")>  _
        Function GetアップデートAll重複なしAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID() As String) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Get自動アップデート takes a Dictionary from 科目ID to Date?, so each subject carries its own
        ''' last-sync time and a key appears only once. For example, {"A": Nothing, "B": t} sends a
        ''' nil time for "A" and t for "B". The dictionary's key comparer is not serialized, so only
        ''' the key strings themselves reach the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get自動アップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get自動アップデートResponse")>  _
        Function Get自動アップデート(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get自動アップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get自動アップデートResponse")>  _
        Function Get自動アップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Get自動アップデート_メッセージ用 has the same signature as Get自動アップデート; the Action alone distinguishes
        ''' the two, so choosing between them is a matter of method name only.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get自動アップデート_メッセージ用", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get自動アップデート_メッセージ用Response")>  _
        Function Get自動アップデート_メッセージ用(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get自動アップデート_メッセージ用", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get自動アップデート_メッセージ用Response")>  _
        Function Get自動アップデート_メッセージ用Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Get自動アップデートAll takes no subject or time arguments and returns its whole result in one
        ''' reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get自動アップデートAll", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get自動アップデートAllResponse")>  _
        Function Get自動アップデートAll(ByVal NID As String, ByVal NPWD As String) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get自動アップデートAll", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get自動アップデートAllResponse")>  _
        Function Get自動アップデートAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Get準自動アップデート uses the same per-subject Dictionary of last-sync times as Get自動アップデート but
        ''' has its own Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデートResponse")>  _
        Function Get準自動アップデート(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデートResponse")>  _
        Function Get準自動アップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Get準自動アップデート_メッセージ用 shares its signature with Get準自動アップデート; as with the 自動 pair, only
        ''' the method name, and through it the Action, tells them apart.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデート_メッセージ用", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデート_メッセージ用Response")>  _
        Function Get準自動アップデート_メッセージ用(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデート_メッセージ用", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get準自動アップデート_メッセージ用Response")>  _
        Function Get準自動アップデート_メッセージ用Async(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID_最新同期時刻 As System.Collections.Generic.Dictionary(Of String, Date?)) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Updateアップデート sends one full アップデート object and returns nothing.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Updateアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateアップデートResponse")>  _
        Sub Updateアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Updateアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateアップデートResponse")>  _
        Function UpdateアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRangeアップデート updates a batch in one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアップデートResponse")>  _
        Sub UpdateRangeアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRangeアップデートResponse")>  _
        Function UpdateRangeアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Addアップデート returns the stored アップデート as a separate deserialized object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Addアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddアップデートResponse")>  _
        Function Addアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As アップデート
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Addアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddアップデートResponse")>  _
        Function AddアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As System.Threading.Tasks.Task(Of アップデート)
        
        ''' <summary>
        ''' AddRangeアップデート returns copies of the batch; the inputs are left unchanged.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRangeアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRangeアップデートResponse")>  _
        Function AddRangeアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) As アップデート()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRangeアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRangeアップデートResponse")>  _
        Function AddRangeアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート() As アップデート) As System.Threading.Tasks.Task(Of アップデート())
        
        ''' <summary>
        ''' Deleteアップデート removes one record by object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Deleteアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteアップデートResponse")>  _
        Sub Deleteアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Deleteアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteアップデートResponse")>  _
        Function DeleteアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデート As アップデート) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' The parameter アップデートc keeps its trailing c because it is the body element name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアップデートResponse")>  _
        Sub DeleteRangeアップデート(ByVal NID As String, ByVal NPWD As String, ByVal アップデートc() As アップデート)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアップデート", ReplyAction:="http://tempuri.org/IDalrorioCloudService/DeleteRangeアップデートResponse")>  _
        Function DeleteRangeアップデートAsync(ByVal NID As String, ByVal NPWD As String, ByVal アップデートc() As アップデート) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Publishシリアル takes six Integer arguments in a row (発行数, シリアルNO桁数, 製品ID, ライセンス数, 販売先ID,
        ''' 販売価格), so Option Strict cannot catch two of them swapped; named arguments such as
        ''' 発行数:=10, 製品ID:=3 keep calls readable. 販売価格 is an Integer, so prices above 2,147,483,647
        ''' cannot be sent, and the result is an array of シリアル.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Publishシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/PublishシリアルResponse")>  _
        Function Publishシリアル(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean) As シリアル()
        
        ''' <summary>
        ''' The async publish takes the same argument list; await the Task to get the issued シリアル
        ''' array, and awaiting it rethrows any fault from the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Publishシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/PublishシリアルResponse")>  _
        Function PublishシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean) As System.Threading.Tasks.Task(Of シリアル())
        
        ''' <summary>
        ''' PublishシリアルWithProductID repeats Publishシリアル's arguments and appends a String ProductID,
        ''' which is separate from the Integer 製品ID; both are sent, and they are not interchangeable
        ''' under Option Strict.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/PublishシリアルWithProductID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/PublishシリアルWithProductIDResponse")>  _
        Function PublishシリアルWithProductID(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean, ByVal ProductID As String) As シリアル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/PublishシリアルWithProductID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/PublishシリアルWithProductIDResponse")>  _
        Function PublishシリアルWithProductIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 発行数 As Integer, ByVal シリアルNO桁数 As Integer, ByVal 製品ID As Integer, ByVal ライセンス数 As Integer, ByVal 販売先ID As Integer, ByVal 販売価格 As Integer, ByVal 備考 As String, ByVal クラウド As Boolean, ByVal ProductID As String) As System.Threading.Tasks.Task(Of シリアル())
        
        ''' <summary>
        ''' GetシリアルByシリアルNO returns a single シリアル for a serial number, whereas Get認証ByシリアルNO returns
        ''' an array for the same kind of key; check the result for Nothing before use.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアルNO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアルNOResponse")>  _
        Function GetシリアルByシリアルNO(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As シリアル
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアルNO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアルNOResponse")>  _
        Function GetシリアルByシリアルNOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアルNO As String) As System.Threading.Tasks.Task(Of シリアル)
        
        ''' <summary>
        ''' The bounds here are spelled シリアル管理NOFrom and シリアル管理NOTo with capitals, unlike
        ''' GetRange認証Byシリアル管理NO; each spelling is part of its own message and must stay as written.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeシリアルByシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeシリアルByシリアル管理NOResponse")>  _
        Function GetRangeシリアルByシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOFrom As Integer, ByVal シリアル管理NOTo As Integer) As シリアル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetRangeシリアルByシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetRangeシリアルByシリアル管理NOResponse")>  _
        Function GetRangeシリアルByシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NOFrom As Integer, ByVal シリアル管理NOTo As Integer) As System.Threading.Tasks.Task(Of シリアル())
        
        ''' <summary>
        ''' GetシリアルByシリアル管理NO returns one シリアル for an Integer management number.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアル管理NOResponse")>  _
        Function GetシリアルByシリアル管理NO(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As シリアル
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアル管理NO", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルByシリアル管理NOResponse")>  _
        Function GetシリアルByシリアル管理NOAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル管理NO As Integer) As System.Threading.Tasks.Task(Of シリアル)
        
        ''' <summary>
        ''' GetシリアルBy備考 searches by the free-text 備考 passed to Publishシリアル and returns an array,
        ''' since several records can carry the same 備考.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy備考", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy備考Response")>  _
        Function GetシリアルBy備考(ByVal NID As String, ByVal NPWD As String, ByVal 備考 As String) As シリアル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy備考", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy備考Response")>  _
        Function GetシリアルBy備考Async(ByVal NID As String, ByVal NPWD As String, ByVal 備考 As String) As System.Threading.Tasks.Task(Of シリアル())
        
        ''' <summary>
        ''' GetシリアルBy販売先ID returns every シリアル tied to one Integer 販売先ID, the same key that Get販売先
        ''' and Publishシリアル use.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy販売先ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy販売先IDResponse")>  _
        Function GetシリアルBy販売先ID(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As シリアル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy販売先ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルBy販売先IDResponse")>  _
        Function GetシリアルBy販売先IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 販売先ID As Integer) As System.Threading.Tasks.Task(Of シリアル())
        
        ''' <summary>
        ''' GetシリアルNOAll returns only a String array of serial numbers, not full シリアル objects, which
        ''' keeps the reply much smaller than fetching every record.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルNOAll", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルNOAllResponse")>  _
        Function GetシリアルNOAll(ByVal NID As String, ByVal NPWD As String) As String()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/GetシリアルNOAll", ReplyAction:="http://tempuri.org/IDalrorioCloudService/GetシリアルNOAllResponse")>  _
        Function GetシリアルNOAllAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of String())
        
        ''' <summary>
        ''' Updateシリアル sends a full シリアル; the シリアル delete operations are declared at the top of the
        ''' interface, and that order has no effect because WCF dispatches by Action.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Updateシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateシリアルResponse")>  _
        Sub Updateシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Updateシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateシリアルResponse")>  _
        Function UpdateシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' UpdateRangeシリアル updates a batch of シリアル in one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRangeシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRangeシリアルResponse")>  _
        Sub UpdateRangeシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル)
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/UpdateRangeシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/UpdateRangeシリアルResponse")>  _
        Function UpdateRangeシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As System.Threading.Tasks.Task
        
        ''' <summary>
        ''' Addシリアル stores a caller-built シリアル and returns the service's copy, an alternative to
        ''' having Publishシリアル generate them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Addシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddシリアルResponse")>  _
        Function Addシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As シリアル
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Addシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddシリアルResponse")>  _
        Function AddシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル As シリアル) As System.Threading.Tasks.Task(Of シリアル)
        
        ''' <summary>
        ''' AddRangeシリアル returns deserialized copies of all added シリアル.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRangeシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRangeシリアルResponse")>  _
        Function AddRangeシリアル(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As シリアル()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/AddRangeシリアル", ReplyAction:="http://tempuri.org/IDalrorioCloudService/AddRangeシリアルResponse")>  _
        Function AddRangeシリアルAsync(ByVal NID As String, ByVal NPWD As String, ByVal シリアル() As シリアル) As System.Threading.Tasks.Task(Of シリアル())
        
        ''' <summary>
        ''' Get科目バージョン takes only the credentials and returns the full 科目バージョン array in one reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get科目バージョン", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get科目バージョンResponse")>  _
        Function Get科目バージョン(ByVal NID As String, ByVal NPWD As String) As 科目バージョン()
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get科目バージョン", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get科目バージョンResponse")>  _
        Function Get科目バージョンAsync(ByVal NID As String, ByVal NPWD As String) As System.Threading.Tasks.Task(Of 科目バージョン())
        
        ''' <summary>
        ''' Get共有問題By科目ID is read-only in this contract: 共有問題 has no add, update, delete or clear
        ''' operations here.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get共有問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get共有問題By科目IDResponse")>  _
        Function Get共有問題By科目ID(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As 共有問題()
        
        ''' <summary>
        ''' The async form returns the same 共有問題 array through Task(Of 共有問題()).
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/IDalrorioCloudService/Get共有問題By科目ID", ReplyAction:="http://tempuri.org/IDalrorioCloudService/Get共有問題By科目IDResponse")>  _
        Function Get共有問題By科目IDAsync(ByVal NID As String, ByVal NPWD As String, ByVal 科目ID As String) As System.Threading.Tasks.Task(Of 共有問題())
        
    End Interface
    
End Namespace
