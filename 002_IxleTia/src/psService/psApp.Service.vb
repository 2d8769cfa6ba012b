Imports System.ServiceModel

Partial Public Class psApp

    Private Shared m_Service As psService.ServiceClient

    ''' <summary>
    ''' The premium service client. Its endpoint is the one the program's .config names
    ''' "psService_" and Dalrorio.WCF接続区分 (https unless the staff registry override picks another).
    ''' A client that is not open (new or faulted) is replaced, as DalrorioCloud.Service does.
    ''' </summary>
    Public Shared ReadOnly Property Service As psService.ServiceClient
        Get
            If m_Service Is Nothing OrElse m_Service.State <> CommunicationState.Opened Then
                m_Service = New psService.ServiceClient("psService_" & Dalrorio.WCF接続区分.ToString)
            End If
            Return m_Service
        End Get
    End Property

End Class
