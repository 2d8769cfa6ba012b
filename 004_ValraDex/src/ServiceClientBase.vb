' Turns service-call exceptions into a retry-or-give-up decision. The three typed handlers share
' one attempt counter: below the limit they pause and throw ServiceClientRunException, and after
' that they ask the user through a modal OK/Cancel box. OK resets the counter and throws the same
' signal, while Cancel throws a plain Exception.
Imports System.ServiceModel

''' <summary>
''' Carries no data; its type alone is the signal thrown to request another attempt.
''' </summary>
Public Class ServiceClientRunException
    Inherits Exception

End Class

Public MustInherit Class ServiceClientBase
    ''' <summary>
    ''' Shared by all three handlers, so a timeout followed by a fault counts as two failures. With
    ''' m_Max at 1, the first failure sleeps 500 ms and the count goes from 0 to 1, and the next
    ''' failure shows the dialog.
    ''' </summary>
    Private m_Counter As Integer = 0
    Private m_Max = 1
    Private m_WaitingTime As Integer = 500

    Public Sub CatchTimeoutException(ByVal timeProblem As TimeoutException)
        If (m_Counter < m_Max) Then
            Threading.Thread.Sleep(m_WaitingTime)
            m_Counter += 1
            Throw New ServiceClientRunException
        ElseIf (MsgBox("通信を確立できませんでしたので再度接続します" & vbNewLine & vbNewLine & "タイムアウト（TimeoutException）", MsgBoxStyle.OkCancel + MsgBoxStyle.SystemModal) = MsgBoxResult.Ok) Then
            m_Counter = 0
            Throw New ServiceClientRunException
        Else
            Throw New Exception("タイムアウト（TimeoutException）：通信を確立できませんでした")
        End If
    End Sub
    Public Sub CatchFaultException(ByVal unknownFault As FaultException)
        If (m_Counter < m_Max) Then
            Threading.Thread.Sleep(m_WaitingTime)
            m_Counter += 1
            Throw New ServiceClientRunException
        ElseIf (MsgBox("通信を確立できませんでしたので再度接続します" & vbNewLine & vbNewLine & "通信確立時エラー（FaultException）", MsgBoxStyle.OkCancel + MsgBoxStyle.SystemModal) = MsgBoxResult.Ok) Then
            m_Counter = 0
            Throw New ServiceClientRunException
        Else
            Throw New Exception("通信確立時エラー（FaultException）：通信を確立できませんでした")
        End If
    End Sub
    Public Sub CatchCommunicationException(ByVal commProblem As CommunicationException)
        If (m_Counter < m_Max) Then
            Threading.Thread.Sleep(m_WaitingTime)
            m_Counter += 1
            Throw New ServiceClientRunException
        ElseIf (MsgBox("通信を確立できませんでしたので再度接続します" & vbNewLine & vbNewLine & "通信エラー（CommunicationException）", MsgBoxStyle.OkCancel + MsgBoxStyle.SystemModal) = MsgBoxResult.Ok) Then
            m_Counter = 0
            Throw New ServiceClientRunException
        Else
            Throw New Exception("通信エラー（CommunicationException）：通信を確立できませんでした")
        End If
    End Sub

    ''' <summary>
    ''' Rethrows unchanged, so other errors skip the counter and dialog.
    ''' </summary>
    Public Sub CatchException(ByVal ex As Exception)
        Throw ex
    End Sub
End Class
