Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The clock check the program calls (the start menu's Azure時刻検証 and the PC clock check at the premium login):
    ''' the client's readings of its clock go to the service, which adds its own (the _WCF readings), keeps the pair and
    ''' returns it. The data contract Azure時刻検証 is the generated one; the proxy lacked the operation.
    ''' </summary>
    Partial Public Interface IServiceCalled
        <OperationContract> Function AddAzure時刻検証(NID As String, NPWD As String, Azure時刻検証 As Azure時刻検証) As Azure時刻検証
        <OperationContract> Function AddAzure時刻検証Async(NID As String, NPWD As String, Azure時刻検証 As Azure時刻検証) As Task(Of Azure時刻検証)
    End Interface

End Namespace
