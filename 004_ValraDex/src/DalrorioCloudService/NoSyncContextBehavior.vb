Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Threading

Namespace DalrorioCloudService

    ''' <summary>
    ''' Under Mono a synchronous call over HTTP runs HttpWebRequest's async code on the calling thread,
    ''' and some of its awaits resume on that thread's SynchronizationContext. On a Windows Forms
    ''' thread the call then waits for work that only the blocked thread itself could run: the reply
    ''' arrives, the call times out after a minute, and a retry sends it again. So the request is
    ''' sent without the context, and the reply puts it back (after a fault or a timeout the thread's
    ''' next control does, as every Control constructor installs it). Added by the cloud and premium
    ''' clients; on .NET nothing changes.
    ''' </summary>
    Public Class NoSyncContextBehavior
        Implements IEndpointBehavior, IClientMessageInspector

        Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal runtime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
            runtime.MessageInspectors.Add(Me)
        End Sub

        Public Function BeforeSendRequest(ByRef request As Message, ByVal channel As IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
            Dim context = SynchronizationContext.Current
            SynchronizationContext.SetSynchronizationContext(Nothing)
            Return context
        End Function

        Public Sub AfterReceiveReply(ByRef reply As Message, ByVal correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
            SynchronizationContext.SetSynchronizationContext(correlationState)
        End Sub

        Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal parameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub
        Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal dispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub
        Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub
    End Class

End Namespace
