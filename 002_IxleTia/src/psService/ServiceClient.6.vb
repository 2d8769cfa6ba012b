Imports System.ServiceModel

Namespace psService

    ''' <summary>
    ''' The operations the program calls that the generated parts lack, in the same form, and the
    ''' constructor psApp.Service uses: the endpoint is the named one in the program's .config, with
    ''' TaskOperationBehavior so that the Async forms also work under Mono, and NoSyncContextBehavior.
    ''' </summary>
    Partial Public Class ServiceClient

        ''' <summary>
        ''' The behaviors are added right after the base constructor and before any call opens the
        ''' client. Endpoint behaviors are applied to the runtime when the client opens, so ones
        ''' added later would not take effect.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
            ' TaskOperationBehavior replaces the formatter of each XAsync operation that has a
            ' sync X beside it, so both forms below share X's request and reply.
            Endpoint.Behaviors.Add(New TaskOperationBehavior)
            ' It is added after TaskOperationBehavior, on the same endpoint.
            Endpoint.Behaviors.Add(New DalrorioCloudService.NoSyncContextBehavior)
        End Sub

        ''' <summary>
        ''' Each method here hands its arguments to Channel unchanged, with no retry or handling. A
        ''' fault reaches the caller and leaves the client Faulted, and psApp.Service then builds a
        ''' new one on its next read.
        ''' </summary>
        Public Function Addダイレクトリンクログ(ByVal NID As String, ByVal NPWD As String, ByVal ダイレクトリンクログ As ダイレクトリンクログ) As ダイレクトリンクログ Implements IxleTia.psService.IService.Addダイレクトリンクログ
            Return MyBase.Channel.Addダイレクトリンクログ(NID, NPWD, ダイレクトリンクログ)
        End Function

        ''' <summary>
        ''' The Task comes straight from the channel. Under TaskOperationBehavior it is completed
        ''' with the sync operation's reply.
        ''' </summary>
        Public Function AddダイレクトリンクログAsync(ByVal NID As String, ByVal NPWD As String, ByVal ダイレクトリンクログ As ダイレクトリンクログ) As Task(Of ダイレクトリンクログ) Implements IxleTia.psService.IService.AddダイレクトリンクログAsync
            Return MyBase.Channel.AddダイレクトリンクログAsync(NID, NPWD, ダイレクトリンクログ)
        End Function

        ''' <summary>
        ''' サブキー区分 and レジストリ名 together name one entry, matching the fields of レジストリ.
        ''' </summary>
        Public Function Getレジストリ(ByVal NID As String, ByVal NPWD As String, ByVal サブキー区分 As String, ByVal レジストリ名 As String) As レジストリ Implements IxleTia.psService.IService.Getレジストリ
            Return MyBase.Channel.Getレジストリ(NID, NPWD, サブキー区分, レジストリ名)
        End Function

        Public Function GetレジストリAsync(ByVal NID As String, ByVal NPWD As String, ByVal サブキー区分 As String, ByVal レジストリ名 As String) As Task(Of レジストリ) Implements IxleTia.psService.IService.GetレジストリAsync
            Return MyBase.Channel.GetレジストリAsync(NID, NPWD, サブキー区分, レジストリ名)
        End Function

        ''' <summary>
        ''' It returns the レジストリ from the reply, not the object that was passed in.
        ''' </summary>
        Public Function Addレジストリ(ByVal NID As String, ByVal NPWD As String, ByVal レジストリ As レジストリ) As レジストリ Implements IxleTia.psService.IService.Addレジストリ
            Return MyBase.Channel.Addレジストリ(NID, NPWD, レジストリ)
        End Function

        Public Function AddレジストリAsync(ByVal NID As String, ByVal NPWD As String, ByVal レジストリ As レジストリ) As Task(Of レジストリ) Implements IxleTia.psService.IService.AddレジストリAsync
            Return MyBase.Channel.AddレジストリAsync(NID, NPWD, レジストリ)
        End Function

        ''' <summary>
        ''' The update has no reply value. Callers that need the stored entry have to call Getレジストリ
        ''' again.
        ''' </summary>
        Public Sub Updateレジストリ(ByVal NID As String, ByVal NPWD As String, ByVal レジストリ As レジストリ) Implements IxleTia.psService.IService.Updateレジストリ
            MyBase.Channel.Updateレジストリ(NID, NPWD, レジストリ)
        End Sub

        Public Function UpdateレジストリAsync(ByVal NID As String, ByVal NPWD As String, ByVal レジストリ As レジストリ) As Task Implements IxleTia.psService.IService.UpdateレジストリAsync
            Return MyBase.Channel.UpdateレジストリAsync(NID, NPWD, レジストリ)
        End Function

        ''' <summary>
        ''' Unlike the other deletes in this file, this one returns a レジストリ taken from the reply.
        ''' </summary>
        Public Function Deleteレジストリ(ByVal NID As String, ByVal NPWD As String, ByVal サブキー区分 As String, ByVal レジストリ名 As String) As レジストリ Implements IxleTia.psService.IService.Deleteレジストリ
            Return MyBase.Channel.Deleteレジストリ(NID, NPWD, サブキー区分, レジストリ名)
        End Function

        Public Function DeleteレジストリAsync(ByVal NID As String, ByVal NPWD As String, ByVal サブキー区分 As String, ByVal レジストリ名 As String) As Task(Of レジストリ) Implements IxleTia.psService.IService.DeleteレジストリAsync
            Return MyBase.Channel.DeleteレジストリAsync(NID, NPWD, サブキー区分, レジストリ名)
        End Function

        ''' <summary>
        ''' It takes only the credentials and no filter.
        ''' </summary>
        Public Function GetErrorLogs(ByVal NID As String, ByVal NPWD As String) As ErrorLogData() Implements IxleTia.psService.IService.GetErrorLogs
            Return MyBase.Channel.GetErrorLogs(NID, NPWD)
        End Function

        Public Function GetErrorLogsAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of ErrorLogData()) Implements IxleTia.psService.IService.GetErrorLogsAsync
            Return MyBase.Channel.GetErrorLogsAsync(NID, NPWD)
        End Function

        ''' <summary>
        ''' RowKeys are the ErrorLogData.RowKey values of the entries to remove. One call sends them
        ''' all.
        ''' </summary>
        Public Sub DeleteErrorLogs(ByVal NID As String, ByVal NPWD As String, ByVal RowKeys() As String) Implements IxleTia.psService.IService.DeleteErrorLogs
            MyBase.Channel.DeleteErrorLogs(NID, NPWD, RowKeys)
        End Sub

        Public Function DeleteErrorLogsAsync(ByVal NID As String, ByVal NPWD As String, ByVal RowKeys() As String) As Task Implements IxleTia.psService.IService.DeleteErrorLogsAsync
            Return MyBase.Channel.DeleteErrorLogsAsync(NID, NPWD, RowKeys)
        End Function

        ''' <summary>
        ''' It sends one entry and returns nothing.
        ''' </summary>
        Public Sub AddErrorLog(ByVal NID As String, ByVal NPWD As String, ByVal ErrorLogData As ErrorLogData) Implements IxleTia.psService.IService.AddErrorLog
            MyBase.Channel.AddErrorLog(NID, NPWD, ErrorLogData)
        End Sub

        Public Function AddErrorLogAsync(ByVal NID As String, ByVal NPWD As String, ByVal ErrorLogData As ErrorLogData) As Task Implements IxleTia.psService.IService.AddErrorLogAsync
            Return MyBase.Channel.AddErrorLogAsync(NID, NPWD, ErrorLogData)
        End Function

        ''' <summary>
        ''' One call fetches the coupons for all of the given IDs.
        ''' </summary>
        Public Function GetCouponsByID(ByVal NID As String, ByVal NPWD As String, ByVal クーポンID() As String) As CouponData() Implements IxleTia.psService.IService.GetCouponsByID
            Return MyBase.Channel.GetCouponsByID(NID, NPWD, クーポンID)
        End Function

        Public Function GetCouponsByIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal クーポンID() As String) As Task(Of CouponData()) Implements IxleTia.psService.IService.GetCouponsByIDAsync
            Return MyBase.Channel.GetCouponsByIDAsync(NID, NPWD, クーポンID)
        End Function

        ''' <summary>
        ''' The whole array goes in one call.
        ''' </summary>
        Public Sub UpdateCoupon(ByVal NID As String, ByVal NPWD As String, ByVal Coupons() As CouponData) Implements IxleTia.psService.IService.UpdateCoupon
            MyBase.Channel.UpdateCoupon(NID, NPWD, Coupons)
        End Sub

        Public Function UpdateCouponAsync(ByVal NID As String, ByVal NPWD As String, ByVal Coupons() As CouponData) As Task Implements IxleTia.psService.IService.UpdateCouponAsync
            Return MyBase.Channel.UpdateCouponAsync(NID, NPWD, Coupons)
        End Function

        ''' <summary>
        ''' It takes no filter beyond the credentials, unlike GetLoginLogsBySchoolID below.
        ''' </summary>
        Public Function GetLatestLoginLogs(ByVal NID As String, ByVal NPWD As String) As LoginLogData() Implements IxleTia.psService.IService.GetLatestLoginLogs
            Return MyBase.Channel.GetLatestLoginLogs(NID, NPWD)
        End Function

        Public Function GetLatestLoginLogsAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of LoginLogData()) Implements IxleTia.psService.IService.GetLatestLoginLogsAsync
            Return MyBase.Channel.GetLatestLoginLogsAsync(NID, NPWD)
        End Function

        ''' <summary>
        ''' SchoolID is passed through as given.
        ''' </summary>
        Public Function GetLoginLogsBySchoolID(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As LoginLogData() Implements IxleTia.psService.IService.GetLoginLogsBySchoolID
            Return MyBase.Channel.GetLoginLogsBySchoolID(NID, NPWD, SchoolID)
        End Function

        Public Function GetLoginLogsBySchoolIDAsync(ByVal NID As String, ByVal NPWD As String, ByVal SchoolID As String) As Task(Of LoginLogData()) Implements IxleTia.psService.IService.GetLoginLogsBySchoolIDAsync
            Return MyBase.Channel.GetLoginLogsBySchoolIDAsync(NID, NPWD, SchoolID)
        End Function

        ''' <summary>
        ''' GetNPWDForEncID and GetNPWDForEnc take the same arguments. They differ here only in
        ''' their result type, Integer or String.
        ''' </summary>
        Public Function GetNPWDForEncID(ByVal NID As String, ByVal NPWD As String) As Integer Implements IxleTia.psService.IService.GetNPWDForEncID
            Return MyBase.Channel.GetNPWDForEncID(NID, NPWD)
        End Function

        Public Function GetNPWDForEncIDAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of Integer) Implements IxleTia.psService.IService.GetNPWDForEncIDAsync
            Return MyBase.Channel.GetNPWDForEncIDAsync(NID, NPWD)
        End Function

        Public Function GetNPWDForEnc(ByVal NID As String, ByVal NPWD As String) As String Implements IxleTia.psService.IService.GetNPWDForEnc
            Return MyBase.Channel.GetNPWDForEnc(NID, NPWD)
        End Function

        Public Function GetNPWDForEncAsync(ByVal NID As String, ByVal NPWD As String) As Task(Of String) Implements IxleTia.psService.IService.GetNPWDForEncAsync
            Return MyBase.Channel.GetNPWDForEncAsync(NID, NPWD)
        End Function

        ''' <summary>
        ''' psメール送信テスト calls this with Option1 and Option2 True and Option3 "".
        ''' </summary>
        Public Sub SendMailWithDotNet(ByVal NID As String, ByVal NPWD As String, ByVal Mail As InfomationOfMail, ByVal Option1 As Boolean, ByVal Option2 As Boolean, ByVal Option3 As String) Implements IxleTia.psService.IService.SendMailWithDotNet
            MyBase.Channel.SendMailWithDotNet(NID, NPWD, Mail, Option1, Option2, Option3)
        End Sub

        ''' <summary>
        ''' Its Task has no result, as the sync form is a Sub.
        ''' </summary>
        Public Function SendMailWithDotNetAsync(ByVal NID As String, ByVal NPWD As String, ByVal Mail As InfomationOfMail, ByVal Option1 As Boolean, ByVal Option2 As Boolean, ByVal Option3 As String) As Task Implements IxleTia.psService.IService.SendMailWithDotNetAsync
            Return MyBase.Channel.SendMailWithDotNetAsync(NID, NPWD, Mail, Option1, Option2, Option3)
        End Function
    End Class

End Namespace
