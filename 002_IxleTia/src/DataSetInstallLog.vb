''' <summary>
''' InstallLog.ini のデータセット（ValraDexが行を追加し、Dalrorioが読む。スキーマなしXML）
''' </summary>
Public Class DataSetInstallLog
    Inherits System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "DataSetInstallLog"
        ' No key or constraint is set on this table, so duplicate rows are accepted, any column
        ' may stay DBNull, and rows keep the order they were added in.
        Dim t As New System.Data.DataTable("InstallLog")
        t.Columns.Add("InstallDateTime", GetType(Date))
        t.Columns.Add("SeihinID", GetType(Integer))
        t.Columns.Add("SeihinName", GetType(String))
        t.Columns.Add("SubjectString", GetType(String))
        t.Columns.Add("Version", GetType(String))
        t.Columns.Add("ProductID", GetType(String))
        Me.Tables.Add(t)
    End Sub

End Class
