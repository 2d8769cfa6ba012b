Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher

Namespace psService

    ''' <summary>
    ''' Mono's WCF client has no Task-based operations: it sends XAsync as an operation of its own and
    ''' never completes the Task. For each such XAsync this sends the request of X and returns X's
    ''' reply as a completed Task. On .NET, XAsync and X are one operation and nothing changes.
    ''' </summary>
    Public Class TaskOperationBehavior
        Implements IEndpointBehavior

        Public Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal runtime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
            For Each op In runtime.Operations
                Dim sync = If(op.Name.EndsWith("Async"), runtime.Operations.FirstOrDefault(Function(x) x.Name & "Async" = op.Name), Nothing)
                If sync IsNot Nothing Then
                    op.Formatter = New TaskFormatter(sync.Formatter, endpoint.Contract.Operations.Find(op.Name).SyncMethod.ReturnType)
                End If
            Next
        End Sub

        Public Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal parameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub
        Public Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal dispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub
        Public Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub

        Private Class TaskFormatter
            Implements IClientMessageFormatter

            Private ReadOnly m_Sync As IClientMessageFormatter
            Private ReadOnly m_TaskType As Type

            Public Sub New(ByVal sync As IClientMessageFormatter, ByVal taskType As Type)
                m_Sync = sync
                m_TaskType = taskType
            End Sub

            Public Function SerializeRequest(ByVal version As MessageVersion, ByVal parameters() As Object) As Message Implements IClientMessageFormatter.SerializeRequest
                Return m_Sync.SerializeRequest(version, parameters)
            End Function

            Public Function DeserializeReply(ByVal message As Message, ByVal parameters() As Object) As Object Implements IClientMessageFormatter.DeserializeReply
                Dim result = m_Sync.DeserializeReply(message, parameters)
                If Not m_TaskType.IsGenericType Then Return Task.FromResult(result)
                Return GetType(Task).GetMethod("FromResult").MakeGenericMethod(m_TaskType.GetGenericArguments(0)).Invoke(Nothing, {result})
            End Function
        End Class
    End Class

End Namespace
