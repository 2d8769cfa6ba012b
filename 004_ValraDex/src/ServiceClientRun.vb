' Runs caller-supplied delegates with an optional waiting message and one shared exception
' dispatch. Each wrapper passes two fixed strings as the delegate's first two arguments, followed
' by the caller's own arguments in their given order, so callers write lambdas whose leading
' parameters take the account name and password. When msg is non-empty, a WaitingForm showing it
' is opened before the call and closed either after success or inside whichever Catch runs.
' Failures are routed by exception type to CatchTimeoutException, CatchFaultException,
' CatchCommunicationException or CatchException. The sync, async and wider-arity groups mirror one
' another, and each wider-arity method reuses a zero-argument wrapper through a closure.
Imports System.ServiceModel

Partial Public Class ServiceClientRun
    Inherits ServiceClientBase

#Region "RunFunc"
    ''' <summary>
    ''' Returns whatever func returns for the two fixed strings. If func throws and the matching
    ''' Catch handler returns normally, control leaves the Try without a Return, so the function
    ''' ends with TResult's default: Nothing for reference types, 0 for Integer.
    ''' </summary>
    Public Function RunFunc(Of TResult)(
        ByVal func As Func(Of String, String, TResult),
        Optional ByVal msg As String = "") As TResult

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        ' VB string equality treats Nothing as equal to "", so both an omitted msg and a Nothing
        ' msg skip the form, and the call runs with no visual feedback.
        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            ' Refresh is called right after Show so the message is drawn before the call below
            ' occupies this thread. Without it, the form could stay blank until the call finishes.
            WaitingForm.Refresh()
        End If

        Try

            ' The two fixed strings always come first, so func must declare two leading String
            ' parameters even if it ignores them.
            result = func.Invoke("dalrorio", "YOUR_PASSWORD")

            ' The form is closed before Return because no Finally block exists. Each exit path,
            ' this one and every Catch below, has to close the form itself.
            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            ' Clause order matters. TimeoutException is tested first, and FaultException must stay
            ' above CommunicationException because in WCF FaultException derives from
            ' CommunicationException. Swapped, faults would reach CatchCommunicationException
            ' instead.
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            ' Covers both untyped faults and FaultException(Of T) returned by the service, since
            ' the generic form derives from FaultException.
            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            ' Last-resort clause for anything not matched above, including exceptions thrown by
            ' func's own code before or after any service call.
            CatchException(ex)

        End Try
    End Function


    ''' <summary>
    ''' Same flow as RunFunc, with a1 passed as the third argument after the two fixed strings.
    ''' </summary>
    Public Function RunFunc1(Of T1, TResult)(
        ByVal func As Func(Of String, String, T1, TResult),
        ByVal a1 As T1,
        Optional ByVal msg As String = "") As TResult

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' Example: RunFunc1(AddressOf svc.GetItem, 42, "Loading") invokes GetItem(name,
            ' password, 42) while the form shows "Loading".
            result = func.Invoke("dalrorio", "YOUR_PASSWORD", a1)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
        ' Reached only when one of the Catch handlers above returns normally. The caller then
        ' receives TResult's default, so a reference result of Nothing can mean a handled failure.
        Return Nothing
    End Function


    ''' <summary>
    ''' Same flow as RunFunc1, with a1 and a2 passed in that order after the two fixed strings.
    ''' </summary>
    Public Function RunFunc2(Of T1, T2, TResult)(
        ByVal func As Func(Of String, String, T1, T2, TResult),
        ByVal a1 As T1,
        ByVal a2 As T2,
        Optional ByVal msg As String = "") As TResult

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' The order a1 then a2 must match the parameter order of func after its two String
            ' parameters.
            result = func.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
        ' Default return after a handled failure. For example, with TResult as Boolean the caller
        ' gets False, which it cannot tell apart from a real False result.
        Return Nothing
    End Function


    ''' <summary>
    ''' Three-argument form. The arguments are captured by value at call time, since they are ByVal
    ''' parameters, and are forwarded unchanged.
    ''' </summary>
    Public Function RunFunc3(Of T1, T2, T3, TResult)(
        ByVal func As Func(Of String, String, T1, T2, T3, TResult),
        ByVal a1 As T1,
        ByVal a2 As T2,
        ByVal a3 As T3,
        Optional ByVal msg As String = "") As TResult

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' a1, a2, a3 follow the two fixed strings, matching the Func(Of String, String, T1,
            ' T2, T3, TResult) signature.
            result = func.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2, a3)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
        Return Nothing
    End Function

#End Region


#Region "RunSub"

    ''' <summary>
    ''' Runs an action that returns nothing. TResult appears in no parameter, so VB cannot infer it
    ''' and every caller must name it explicitly, as RunSub4 does with Object.
    ''' </summary>
    Public Sub RunSub(Of TResult)(
    ByVal _sub As Action(Of String, String),
    Optional ByVal msg As String = "")

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' No result is kept. Success is signalled only by returning without the form being
            ' closed inside a Catch.
            _sub.Invoke("dalrorio", "YOUR_PASSWORD")

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Sub


    ''' <summary>
    ''' Action counterpart of RunFunc1: a1 is passed after the two fixed strings, and failures are
    ''' reported only through the Catch handlers.
    ''' </summary>
    Public Sub RunSub1(Of T1)(
        ByVal _sub As Action(Of String, String, T1),
        ByVal a1 As T1,
        Optional ByVal msg As String = "")

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' Any exception thrown by _sub, including one raised by the client proxy, is caught
            ' below and never reaches the caller unless a handler rethrows it.
            _sub.Invoke("dalrorio", "YOUR_PASSWORD", a1)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Sub


    ''' <summary>
    ''' Two-argument action wrapper with the same form handling and exception routing as RunSub1.
    ''' </summary>
    Public Sub RunSub2(Of T1, T2)(
        ByVal _sub As Action(Of String, String, T1, T2),
        ByVal a1 As T1,
        ByVal a2 As T2,
        Optional ByVal msg As String = "")

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' a1 and a2 follow the fixed strings in that order.
            _sub.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Sub


    ''' <summary>
    ''' Three-argument action wrapper. Its form and error flow match RunSub.
    ''' </summary>
    Public Sub RunSub3(Of T1, T2, T3)(
        ByVal _sub As Action(Of String, String, T1, T2, T3),
        ByVal a1 As T1,
        ByVal a2 As T2,
        ByVal a3 As T3,
        Optional ByVal msg As String = "")

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' The Action(Of String, String, T1, T2, T3) signature fixes the argument order: two
            ' fixed strings, then a1, a2, a3.
            _sub.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2, a3)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Sub
#End Region

#Region "RunFuncAsync"

    ''' <summary>
    ''' Async counterpart of RunFunc. The form is shown synchronously before the first Await, so it
    ''' appears before control returns to the caller.
    ''' </summary>
    Public Async Function RunFuncAsync(Of TResult)(
        ByVal func As Func(Of String, String, Task(Of TResult)),
        Optional ByVal msg As String = "") As Task(Of TResult)

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' Await rethrows the exception of a faulted task, so the same typed Catch clauses
            ' handle asynchronous failures. An exception thrown synchronously by func.Invoke
            ' before a task exists is caught here too.
            result = Await func.Invoke("dalrorio", "YOUR_PASSWORD")

            ' This runs in the continuation after the Await. Under a UI synchronization context it
            ' resumes on the UI thread, which is where the form was created.
            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            ' When a handler returns, the returned task completes successfully with TResult's
            ' default rather than faulting.
            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Function


    ''' <summary>
    ''' Async form of RunFunc1. a1 is forwarded after the two fixed strings, and the task result is
    ''' whatever func's task produces.
    ''' </summary>
    Public Async Function RunFunc1Async(Of T1, TResult)(
        ByVal func As Func(Of String, String, T1, Task(Of TResult)),
        ByVal a1 As T1,
        Optional ByVal msg As String = "") As Task(Of TResult)

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            result = Await func.Invoke("dalrorio", "YOUR_PASSWORD", a1)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
        ' The task completes with Nothing or TResult's default when a handler has absorbed the
        ' failure.
        Return Nothing
    End Function


    ''' <summary>
    ''' Async two-argument wrapper with the same form lifetime and exception routing as
    ''' RunFunc1Async.
    ''' </summary>
    Public Async Function RunFunc2Async(Of T1, T2, TResult)(
        ByVal func As Func(Of String, String, T1, T2, Task(Of TResult)),
        ByVal a1 As T1,
        ByVal a2 As T2,
        Optional ByVal msg As String = "") As Task(Of TResult)

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' a1 and a2 are forwarded in declared order. The awaited task's result becomes this
            ' task's result.
            result = Await func.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
        Return Nothing
    End Function


    ''' <summary>
    ''' Async three-argument wrapper. A timeout surfaced by the awaited task goes to
    ''' CatchTimeoutException like its synchronous counterpart.
    ''' </summary>
    Public Async Function RunFunc3Async(Of T1, T2, T3, TResult)(
        ByVal func As Func(Of String, String, T1, T2, T3, Task(Of TResult)),
        ByVal a1 As T1,
        ByVal a2 As T2,
        ByVal a3 As T3,
        Optional ByVal msg As String = "") As Task(Of TResult)

        Dim result As TResult
        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            result = Await func.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2, a3)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()
            Return result

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
        ' Completes with TResult's default only after a handled failure.
        Return Nothing
    End Function

#End Region


#Region "RunSubAsync"

    ''' <summary>
    ''' Async action wrapper returning Task. As with RunSub, TResult is unused by the parameters and
    ''' must be supplied explicitly, as RunSub4Async does.
    ''' </summary>
    Public Async Function RunSubAsync(Of TResult)(
    ByVal _sub As Func(Of String, String, Task),
    Optional ByVal msg As String = "") As Task

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' Awaiting the Task is what lets a failure inside _sub reach the Catch clauses. If the
            ' task were not awaited, its exception would bypass them.
            Await _sub.Invoke("dalrorio", "YOUR_PASSWORD")

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Function


    ''' <summary>
    ''' Async one-argument action wrapper. The returned task completes once _sub's task completes or
    ''' its failure has been handled.
    ''' </summary>
    Public Async Function RunSub1Async(Of T1)(
        ByVal _sub As Func(Of String, String, T1, Task),
        ByVal a1 As T1,
        Optional ByVal msg As String = "") As Task

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' a1 is forwarded after the two fixed strings.
            Await _sub.Invoke("dalrorio", "YOUR_PASSWORD", a1)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Function


    ''' <summary>
    ''' Async two-argument action wrapper with the same form and error handling as RunSub1Async.
    ''' </summary>
    Public Async Function RunSub2Async(Of T1, T2)(
        ByVal _sub As Func(Of String, String, T1, T2, Task),
        ByVal a1 As T1,
        ByVal a2 As T2,
        Optional ByVal msg As String = "") As Task

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' The argument order a1, a2 follows the Func(Of String, String, T1, T2, Task)
            ' signature.
            Await _sub.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Function


    ''' <summary>
    ''' Async three-argument action wrapper. Its form is closed on every path that reaches a Catch
    ''' below.
    ''' </summary>
    Public Async Function RunSub3Async(Of T1, T2, T3)(
        ByVal _sub As Func(Of String, String, T1, T2, T3, Task),
        ByVal a1 As T1,
        ByVal a2 As T2,
        ByVal a3 As T3,
        Optional ByVal msg As String = "") As Task

        Dim WaitingForm As WaitingForm = Nothing

        If Not msg = "" Then
            WaitingForm = New WaitingForm()
            WaitingForm.msg.Text = msg
            WaitingForm.Show()
            WaitingForm.Refresh()
        End If

        Try

            ' a1, a2, a3 follow the two fixed strings in that order.
            Await _sub.Invoke("dalrorio", "YOUR_PASSWORD", a1, a2, a3)

            If WaitingForm IsNot Nothing Then WaitingForm.Close()

        Catch ex As System.TimeoutException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchTimeoutException(ex)

        Catch ex As FaultException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchFaultException(ex)

        Catch ex As CommunicationException
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchCommunicationException(ex)

        Catch ex As Exception
            If WaitingForm IsNot Nothing Then WaitingForm.Close()

            CatchException(ex)

        End Try
    End Function

#End Region

#Region "Wider arities"

    ''' <summary>
    ''' RunFunc with a1 to a5 passed in that order after the account name and password.
    ''' </summary>
    Public Function RunFunc5(Of T1, T2, T3, T4, T5, TResult)(
        ByVal func As Func(Of String, String, T1, T2, T3, T4, T5, TResult),
        ByVal a1 As T1, ByVal a2 As T2, ByVal a3 As T3, ByVal a4 As T4, ByVal a5 As T5,
        Optional ByVal msg As String = "") As TResult

        ' The lambda closes over a1..a5 and receives the two fixed strings from RunFunc, so the
        ' form and exception handling happen once, inside RunFunc. Example: with a1..a5 = 1..5,
        ' func is invoked as func(name, password, 1, 2, 3, 4, 5).
        Return RunFunc(Function(id, pw) func.Invoke(id, pw, a1, a2, a3, a4, a5), msg)
    End Function

    ''' <summary>
    ''' RunSub with a1 to a4 passed in that order after the account name and password.
    ''' </summary>
    Public Sub RunSub4(Of T1, T2, T3, T4)(
        ByVal _sub As Action(Of String, String, T1, T2, T3, T4),
        ByVal a1 As T1, ByVal a2 As T2, ByVal a3 As T3, ByVal a4 As T4,
        Optional ByVal msg As String = "")

        ' Of Object is given only to satisfy RunSub's uninferable type parameter. The value is
        ' never used, and the four arguments reach _sub through the closure.
        RunSub(Of Object)(Sub(id, pw) _sub.Invoke(id, pw, a1, a2, a3, a4), msg)
    End Sub

    ''' <summary>
    ''' RunSubAsync with a1 to a4 passed in that order after the account name and password.
    ''' </summary>
    Public Function RunSub4Async(Of T1, T2, T3, T4)(
        ByVal _sub As Func(Of String, String, T1, T2, T3, T4, Task),
        ByVal a1 As T1, ByVal a2 As T2, ByVal a3 As T3, ByVal a4 As T4,
        Optional ByVal msg As String = "") As Task

        ' Returns RunSubAsync's task directly instead of awaiting it. Exceptions are already
        ' handled inside RunSubAsync, so this method needs no Async modifier or Try of its own.
        Return RunSubAsync(Of Object)(Function(id, pw) _sub.Invoke(id, pw, a1, a2, a3, a4), msg)
    End Function

    ''' <summary>
    ''' RunFuncAsync with a1 to a6 passed in that order after the account name and password.
    ''' </summary>
    Public Function RunFunc6Async(Of T1, T2, T3, T4, T5, T6, TResult)(
        ByVal func As Func(Of String, String, T1, T2, T3, T4, T5, T6, Task(Of TResult)),
        ByVal a1 As T1, ByVal a2 As T2, ByVal a3 As T3, ByVal a4 As T4, ByVal a5 As T5, ByVal a6 As T6,
        Optional ByVal msg As String = "") As Task(Of TResult)

        ' Type inference takes TResult from func's Task(Of TResult), so RunFuncAsync needs no
        ' explicit type argument. The returned task carries the same result or handled-failure
        ' default.
        Return RunFuncAsync(Function(id, pw) func.Invoke(id, pw, a1, a2, a3, a4, a5, a6), msg)
    End Function

    ''' <summary>
    ''' RunFuncAsync with a1 to a8 passed in that order after the account name and password.
    ''' </summary>
    Public Function RunFunc8Async(Of T1, T2, T3, T4, T5, T6, T7, T8, TResult)(
        ByVal func As Func(Of String, String, T1, T2, T3, T4, T5, T6, T7, T8, Task(Of TResult)),
        ByVal a1 As T1, ByVal a2 As T2, ByVal a3 As T3, ByVal a4 As T4,
        ByVal a5 As T5, ByVal a6 As T6, ByVal a7 As T7, ByVal a8 As T8,
        Optional ByVal msg As String = "") As Task(Of TResult)

        ' Eight arguments plus the two fixed strings make ten inputs, within the sixteen-parameter
        ' limit of System.Func. The closure keeps a1..a8 alive until RunFuncAsync invokes it.
        Return RunFuncAsync(Function(id, pw) func.Invoke(id, pw, a1, a2, a3, a4, a5, a6, a7, a8), msg)
    End Function

#End Region

End Class
