' Turns WCF timeout, communication and selected fault exceptions into either a
' ServiceClientRunException or a final plain Exception. For a retryable failure, the handler first
' sleeps and throws ServiceClientRunException while the automatic-attempt counter is below its
' limit. Once the limit is reached, it asks the user with an OK/Cancel box: OK resets the counter
' and throws ServiceClientRunException again, while Cancel throws a plain Exception. All three
' retry handlers share one counter, so failures of different kinds count against the same limit.
Imports System.ServiceModel

Public Class ServiceClientRunException
    Inherits Exception

End Class
Public MustInherit Class ServiceClientBase

    ''' <summary>
    ''' Counts automatic attempts across all handlers and is cleared only when the user presses OK,
    ''' so with m_Max at 1 the first failure sleeps and throws, and the second shows the dialog.
    ''' </summary>
    Private m_Counter As Integer = 0
    Private m_Max = 1
    ''' <summary>
    ''' Delay in milliseconds before each automatic attempt.
    ''' </summary>
    Private m_WaitingTime As Integer = 500

    Public Sub CatchTimeoutException(ByVal timeProblem As TimeoutException)

        If m_Counter < m_Max Then
            System.Threading.Thread.Sleep(m_WaitingTime)
            m_Counter += 1
            Throw New ServiceClientRunException
        Else
            If MsgBox(CommonCode.GetResourceString("r161124090204355", "IxleTia.LocalizeResourceString") & vbCrLf & vbCrLf & "（TimeoutException）", _
                MsgBoxStyle.SystemModal Or MsgBoxStyle.OkCancel, _
                Nothing) = MsgBoxResult.Ok Then

                ' Resetting grants one more silent attempt before the dialog appears again.
                m_Counter = 0
                Throw New ServiceClientRunException
            Else
                ' Cancel ends the cycle with a plain Exception whose message starts with the
                ' caught exception's type name.
                Throw New Exception("TimeoutException：" + CommonCode.GetResourceString("r161124090317139", "IxleTia.LocalizeResourceString"))
            End If
        End If

    End Sub

    Public Sub CatchFaultException(ByVal unknownFault As FaultException)

        ' Dispatches on the fault code name: LoginException closes the application, the
        ' provider-open failure text is retried like a timeout, and any other code falls through
        ' to the message box below.
        Select Case unknownFault.Code.Name
            Case "LoginException"

                MsgBox("ナレローを終了します", _
                          MsgBoxStyle.SystemModal,
                         "LoginException")

                Application.Exit()
                ' Leaving here skips the generic fault message box after Application.Exit has been
                ' requested.
                Exit Sub

            Case "基になるプロバイダーが Open で失敗しました。"

                If m_Counter < m_Max Then
                    System.Threading.Thread.Sleep(m_WaitingTime)
                    m_Counter += 1
                    Throw New ServiceClientRunException
                Else

                    If MsgBox(CommonCode.GetResourceString("r161124090204355", "IxleTia.LocalizeResourceString") & vbCrLf & vbCrLf & "（FaultException）", _
                                    MsgBoxStyle.SystemModal Or MsgBoxStyle.OkCancel, _
                                    Nothing) = MsgBoxResult.Ok Then

                        m_Counter = 0
                        Throw New ServiceClientRunException
                    Else
                        Throw New Exception("FaultException：" + CommonCode.GetResourceString("r161124090317139", "IxleTia.LocalizeResourceString"))
                    End If

                End If

        End Select

        ' Only unmatched codes get here, and the method then returns without throwing, so the
        ' caller carries on after showing the code and message.
        MsgBox("[FaultCode]" & vbCrLf & unknownFault.Code.Name & vbCrLf & _
            "[FaultReason(InnerException)]" & vbCrLf & unknownFault.Message, _
              MsgBoxStyle.SystemModal,
             "FaultException")

    End Sub

    Public Sub CatchCommunicationException(ByVal commProblem As CommunicationException)

        If m_Counter < m_Max Then
            System.Threading.Thread.Sleep(m_WaitingTime)
            m_Counter += 1
            Throw New ServiceClientRunException
        Else
            If MsgBox(CommonCode.GetResourceString("r161124090204355", "IxleTia.LocalizeResourceString") & vbCrLf & vbCrLf & "（CommunicationException）", _
                MsgBoxStyle.SystemModal Or MsgBoxStyle.OkCancel, _
                Nothing) = MsgBoxResult.Ok Then

                m_Counter = 0
                Throw New ServiceClientRunException
            Else
                Throw New Exception("CommunicationException：" + CommonCode.GetResourceString("r161124090317139", "IxleTia.LocalizeResourceString"))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rethrows any other exception so callers routing everything through these handlers do not
    ''' swallow it.
    ''' </summary>
    Public Sub CatchException(ByVal ex As Exception)
        Throw ex
    End Sub

End Class
