Namespace psService

    ''' <summary>The proxy's form of the clock-check operation (IServiceCalled.Options.vb).</summary>
    Partial Public Class ServiceClient

        ''' <summary>
        ''' It returns the Azure時刻検証 from the reply, not the object that was sent.
        ''' </summary>
        Public Function AddAzure時刻検証(ByVal NID As String, ByVal NPWD As String, ByVal Azure時刻検証 As Azure時刻検証) As Azure時刻検証 Implements IxleTia.psService.IService.AddAzure時刻検証
            Return MyBase.Channel.AddAzure時刻検証(NID, NPWD, Azure時刻検証)
        End Function

        ''' <summary>
        ''' The Async form is paired with the sync one through TaskOperationBehavior.
        ''' </summary>
        Public Function AddAzure時刻検証Async(ByVal NID As String, ByVal NPWD As String, ByVal Azure時刻検証 As Azure時刻検証) As Task(Of Azure時刻検証) Implements IxleTia.psService.IService.AddAzure時刻検証Async
            Return MyBase.Channel.AddAzure時刻検証Async(NID, NPWD, Azure時刻検証)
        End Function

    End Class

End Namespace
