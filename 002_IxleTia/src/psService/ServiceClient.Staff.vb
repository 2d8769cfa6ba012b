Namespace psService

    ''' <summary>The client side of the staff-tool operations the generated parts lack (IServiceCalled.Staff.vb).</summary>
    Partial Public Class ServiceClient

        ''' <summary>
        ''' ps診断ログ lists what this returns. It takes no filter.
        ''' </summary>
        Public Function GetWorkerLogs(ByVal NID As String, ByVal NPWD As String) As WorkerLogData() Implements IxleTia.psService.IService.GetWorkerLogs
            Return MyBase.Channel.GetWorkerLogs(NID, NPWD)
        End Function

        Public Function GetWorkerLogsAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of WorkerLogData()) Implements IxleTia.psService.IService.GetWorkerLogsAsync
            Return MyBase.Channel.GetWorkerLogsAsync(NID, NPWD)
        End Function

        ''' <summary>
        ''' psクラウド判定 passes one school's スクールID. The rows come back in no set order, and the form
        ''' sorts them by 判定時刻.
        ''' </summary>
        Public Function Get判定ログ(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As 判定ログ() Implements IxleTia.psService.IService.Get判定ログ
            Return MyBase.Channel.Get判定ログ(NID, NPWD, スクールID)
        End Function

        Public Function Get判定ログAsync(ByVal NID As String, ByVal NPWD As String, ByVal スクールID As String) As Task(Of 判定ログ()) Implements IxleTia.psService.IService.Get判定ログAsync
            Return MyBase.Channel.Get判定ログAsync(NID, NPWD, スクールID)
        End Function

        ''' <summary>
        ''' RowKeys are the LoginLogData.RowKey values of the entries to remove, all in one call.
        ''' </summary>
        Public Sub DeleteLoginLogs(ByVal NID As String, ByVal NPWD As String, ByVal RowKeys() As String) Implements IxleTia.psService.IService.DeleteLoginLogs
            MyBase.Channel.DeleteLoginLogs(NID, NPWD, RowKeys)
        End Sub

        Public Function DeleteLoginLogsAsync(ByVal NID As String, ByVal NPWD As String, ByVal RowKeys() As String) As Task Implements IxleTia.psService.IService.DeleteLoginLogsAsync
            Return MyBase.Channel.DeleteLoginLogsAsync(NID, NPWD, RowKeys)
        End Function

        ''' <summary>
        ''' It takes only the credentials.
        ''' </summary>
        Public Function GetInfomationOfMails(ByVal NID As String, ByVal NPWD As String) As InfomationOfMail() Implements IxleTia.psService.IService.GetInfomationOfMails
            Return MyBase.Channel.GetInfomationOfMails(NID, NPWD)
        End Function

        Public Function GetInfomationOfMailsAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of InfomationOfMail()) Implements IxleTia.psService.IService.GetInfomationOfMailsAsync
            Return MyBase.Channel.GetInfomationOfMailsAsync(NID, NPWD)
        End Function

        ''' <summary>
        ''' SchoolID is passed through as given.
        ''' </summary>
        Public Function GetPS利用権BySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As PS利用権() Implements IxleTia.psService.IService.GetPS利用権BySchoolID
            Return MyBase.Channel.GetPS利用権BySchoolID(NID, NPWD, SchoolID)
        End Function

        Public Function GetPS利用権BySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As Task(Of PS利用権()) Implements IxleTia.psService.IService.GetPS利用権BySchoolIDAsync
            Return MyBase.Channel.GetPS利用権BySchoolIDAsync(NID, NPWD, SchoolID)
        End Function

        ''' <summary>
        ''' It returns the PS利用権 from the reply, not the object that was sent.
        ''' </summary>
        Public Function AddPS利用権(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権 As PS利用権) As PS利用権 Implements IxleTia.psService.IService.AddPS利用権
            Return MyBase.Channel.AddPS利用権(NID, NPWD, PS利用権)
        End Function

        Public Function AddPS利用権Async(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権 As PS利用権) As Task(Of PS利用権) Implements IxleTia.psService.IService.AddPS利用権Async
            Return MyBase.Channel.AddPS利用権Async(NID, NPWD, PS利用権)
        End Function

        ''' <summary>
        ''' It returns nothing. A caller that needs the stored state has to read it again.
        ''' </summary>
        Public Sub UpdatePS利用権(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権 As PS利用権) Implements IxleTia.psService.IService.UpdatePS利用権
            MyBase.Channel.UpdatePS利用権(NID, NPWD, PS利用権)
        End Sub

        Public Function UpdatePS利用権Async(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権 As PS利用権) As Task Implements IxleTia.psService.IService.UpdatePS利用権Async
            Return MyBase.Channel.UpdatePS利用権Async(NID, NPWD, PS利用権)
        End Function

        ''' <summary>
        ''' The grants are chosen by ID, and a whole array goes in one call.
        ''' </summary>
        Public Sub DeletePS利用権(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権ID() As Integer) Implements IxleTia.psService.IService.DeletePS利用権
            MyBase.Channel.DeletePS利用権(NID, NPWD, PS利用権ID)
        End Sub

        Public Function DeletePS利用権Async(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権ID() As Integer) As Task Implements IxleTia.psService.IService.DeletePS利用権Async
            Return MyBase.Channel.DeletePS利用権Async(NID, NPWD, PS利用権ID)
        End Function

        ''' <summary>
        ''' It takes an array of PS利用権ID, so the usage of several grants comes back in one call.
        ''' </summary>
        Public Function GetPS利用済(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権ID() As Integer) As PS利用済() Implements IxleTia.psService.IService.GetPS利用済
            Return MyBase.Channel.GetPS利用済(NID, NPWD, PS利用権ID)
        End Function

        Public Function GetPS利用済Async(ByVal NID As String, ByVal NPWD As String, ByVal PS利用権ID() As Integer) As Task(Of PS利用済()) Implements IxleTia.psService.IService.GetPS利用済Async
            Return MyBase.Channel.GetPS利用済Async(NID, NPWD, PS利用権ID)
        End Function

        ''' <summary>
        ''' The whole array of usage records is added in one call.
        ''' </summary>
        Public Sub AddPS利用済(ByVal NID As String, ByVal NPWD As String, ByVal PS利用済c() As PS利用済) Implements IxleTia.psService.IService.AddPS利用済
            MyBase.Channel.AddPS利用済(NID, NPWD, PS利用済c)
        End Sub

        Public Function AddPS利用済Async(ByVal NID As String, ByVal NPWD As String, ByVal PS利用済c() As PS利用済) As Task Implements IxleTia.psService.IService.AddPS利用済Async
            Return MyBase.Channel.AddPS利用済Async(NID, NPWD, PS利用済c)
        End Function

        ''' <summary>
        ''' It takes only the credentials and returns every entry the service sends.
        ''' </summary>
        Public Function Getマニュアル(ByVal NID As String, ByVal NPWD As String) As マニュアル() Implements IxleTia.psService.IService.Getマニュアル
            Return MyBase.Channel.Getマニュアル(NID, NPWD)
        End Function

        Public Function GetマニュアルAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of マニュアル()) Implements IxleTia.psService.IService.GetマニュアルAsync
            Return MyBase.Channel.GetマニュアルAsync(NID, NPWD)
        End Function

    End Class

End Namespace
