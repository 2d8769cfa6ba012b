''' <summary>
''' Sends items to the service in units of UnitAccessServer, one unit per call, through the same
''' retry handling as ServiceClientRun. Callers loop over Units and retry a unit on their own.
''' </summary>
Public Class ServiceClientRunUnits(Of T)
    Inherits ServiceClientRun

    Public ReadOnly Property UnitAccessServer As Integer
    ''' <summary>The items in order, cut into arrays of UnitAccessServer (the last may be shorter).</summary>
    Public ReadOnly Property Units As T()()

    Public Sub New(ByVal items As T(), ByVal unitAccessServer As Integer)
        Me.UnitAccessServer = unitAccessServer
        Units = Enumerable.Range(0, (items.Length + unitAccessServer - 1) \ unitAccessServer).
            Select(Function(i) items.Skip(i * unitAccessServer).Take(unitAccessServer).ToArray).ToArray
    End Sub

    Public Sub RunUnits(ByVal _sub As Action(Of String, String, T()), ByVal index As Integer, Optional ByVal msg As String = "")
        RunSub1(_sub, Units(index), msg)
    End Sub

    Public Function RunUnitsAsync(ByVal _sub As Func(Of String, String, T(), Task), ByVal index As Integer, Optional ByVal msg As String = "") As Task
        Return RunSub1Async(_sub, Units(index), msg)
    End Function
End Class

''' <summary>
''' ServiceClientRunUnits for operations that return a result per unit.
''' </summary>
Public Class ServiceClientRunFuncUnits(Of T, TResult)
    Inherits ServiceClientRunUnits(Of T)

    Public Sub New(ByVal items As T(), ByVal unitAccessServer As Integer)
        MyBase.New(items, unitAccessServer)
    End Sub

    Public Function RunFuncUnits(ByVal func As Func(Of String, String, T(), TResult), ByVal index As Integer, Optional ByVal msg As String = "") As TResult
        Return RunFunc1(func, Units(index), msg)
    End Function

    Public Function RunFuncUnitsAsync(ByVal func As Func(Of String, String, T(), Task(Of TResult)), ByVal index As Integer, Optional ByVal msg As String = "") As Task(Of TResult)
        Return RunFunc1Async(func, Units(index), msg)
    End Function
End Class
