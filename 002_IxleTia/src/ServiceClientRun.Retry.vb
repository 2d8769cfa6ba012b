''' <summary>What Dalrorio's premium forms add to ServiceClientRun (004_ValraDex/src/ServiceClientRun.vb, linked).</summary>
Partial Public Class ServiceClientRun

    ''' <summary>Runs a service call again while ServiceClientRun asks for a retry (ServiceClientRunException), as the code's other callers do.</summary>
    Public Shared Function 再試行(Of T)(ByVal 処理 As Func(Of ServiceClientRun, T)) As T
        Dim sc As New ServiceClientRun
        Do
            Try
                Return 処理(sc)
            Catch ex As ServiceClientRunException
            End Try
        Loop
    End Function

    Public Shared Sub 再試行(ByVal 処理 As Action(Of ServiceClientRun))
        再試行(Function(sc)
                処理(sc)
                Return True
            End Function)
    End Sub

End Class
