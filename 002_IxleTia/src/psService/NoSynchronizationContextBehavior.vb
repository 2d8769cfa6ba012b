Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Threading

Namespace psService

    ''' <summary>
    ''' Mono's HTTP client finishes reading a reply through continuations posted to the calling
    ''' thread's SynchronizationContext. Called from a form (WindowsFormsSynchronizationContext), a
    ''' synchronous call blocks that very thread, so now and then a reply that has arrived is never
    ''' read and the call ends in a TimeoutException. This clears the context while a request is on
    ''' its way and puts it back with the reply. On .NET nothing changes.
    ''' </summary>
    Public Class NoSynchronizationContextBehavior
        Implements IEndpointBehavior, IClientMessageInspector

        Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal runtime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
            runtime.MessageInspectors.Add(Me)
        End Sub

        Public Function BeforeSendRequest(ByRef request As Message, ByVal channel As System.ServiceModel.IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
            Dim context = SynchronizationContext.Current
            SynchronizationContext.SetSynchronizationContext(Nothing)
            Return context
        End Function

        Public Sub AfterReceiveReply(ByRef reply As Message, ByVal correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
            SynchronizationContext.SetSynchronizationContext(DirectCast(correlationState, SynchronizationContext))
        End Sub

        Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal parameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub
        Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal dispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub
        Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub
    End Class

End Namespace
