' psエラーログ: the list it shows and the look-up of one entry by its keys.
Partial Public Class psエラーログ

    ''' <summary>The server's error log as last read (GetErrorLogs).</summary>
    Private ErrorLogs As psService.ErrorLogData() = {}

    Private Function FindErrorLog(ByVal PartitionKey As String, ByVal RowKey As String) As psService.ErrorLogData
        Return ErrorLogs.FirstOrDefault(Function(x) x.PartitionKey = PartitionKey AndAlso x.RowKey = RowKey)
    End Function

End Class
