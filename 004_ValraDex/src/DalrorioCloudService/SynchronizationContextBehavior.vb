Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Threading

Namespace DalrorioCloudService

    ''' <summary>
    ''' Under Mono a request sent from the UI thread that needs a new connection (after an idle spell,
    ''' or after a Task-form call) never completes: Mono's HTTP client posts part of its work to the
    ''' thread's WindowsFormsSynchronizationContext while that thread waits for the reply. Each request
    ''' is sent without the context and the context is back for the reply (nothing changes on .NET).
    ''' </summary>
    Public Class SynchronizationContextBehavior
        Implements IEndpointBehavior, IClientMessageInspector

        Public Function BeforeSendRequest(ByRef request As Message, channel As System.ServiceModel.IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
            Dim context = SynchronizationContext.Current
            SynchronizationContext.SetSynchronizationContext(Nothing)
            Return context
        End Function

        Public Sub AfterReceiveReply(ByRef reply As Message, correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
            SynchronizationContext.SetSynchronizationContext(CType(correlationState, SynchronizationContext))
        End Sub

        Public Sub ApplyClientBehavior(endpoint As ServiceEndpoint, runtime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
            runtime.MessageInspectors.Add(Me)
        End Sub

        Public Sub AddBindingParameters(endpoint As ServiceEndpoint, parameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub
        Public Sub ApplyDispatchBehavior(endpoint As ServiceEndpoint, dispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub
        Public Sub Validate(endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub
    End Class

End Namespace
