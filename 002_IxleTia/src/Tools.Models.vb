Imports System.Runtime.Serialization

' Classes and CommonCode members the authoring builders and developer tools use and the project lacked.

''' <summary>One XPath check of a question's Office file (Xml判定検査Builder; saved as an array per question).</summary>
<DataContract>
Public Class Xml判定検査
    <DataMember> Public Property ID As String
    <DataMember> Public Property XmlFile As String
    <DataMember> Public Property XPath As String
    <DataMember> Public Property Name As String
End Class

''' <summary>A mail template for online buyers, keyed by its subject (オンライン購入者への送信メールModel).</summary>
<DataContract>
Public Class オンライン購入者への送信メール
    <DataMember> Public Property Subject As String
    <DataMember> Public Property Body As String
End Class

''' <summary>One question a user solved in a learning run; 得点 is Nothing while it is not answered (RD利用者).</summary>
Public Class RD問題ログ_利用者
    Public Property 得点 As Integer?
End Class

''' <summary>The series an RD問題ログ分析Model2 analyses.</summary>
Public Class シリーズ
End Class

''' <summary>A user of RD問題ログ分析Model2.</summary>
Public Class RD利用者2
End Class

''' <summary>Package naming of the setup builder (セットアップBuilder).</summary>
Public Class SetupBuilder
    ''' <summary>The package folder name: the non-empty parts joined by "_", e.g. "MediaInstall_12.0.0.1_3_Dalrorio12Word_備考_テンプレート".</summary>
    Public Shared Function GetPackageName(ByVal installType As InstallType, ByVal programVersion As String, ByVal 製品ID As String, ByVal filename As String, ByVal 備考 As String, ByVal template As String) As String
        Return String.Join("_", {installType.ToString, programVersion, 製品ID, filename, 備考, template}.Where(Function(x) x <> ""))
    End Function
End Class

Partial Public Class CommonCode

    ''' <summary>Fills the named table of the data set (added when missing) through da.</summary>
    Public Shared Function OleDb_FillDataSet(ByVal TableName As String, ByVal DataSet As DataSet, ByVal da As OleDb.OleDbDataAdapter, Optional ByVal PrimaryKeys() As String = Nothing) As DataTable
        If Not DataSet.Tables.Contains(TableName) Then DataSet.Tables.Add(TableName)
        Return OleDb_FillDataSet(DataSet.Tables(TableName), da, PrimaryKeys)
    End Function

    ''' <summary>"名前:値" for each named property of obj, numbers rounded to 小数点以下桁数 places.</summary>
    Public Shared Function オブジェクトのプロパティ情報文字列取得(Of T)(ByVal obj As T, ByVal プロパティ名() As String, ByVal 小数点以下桁数 As Integer) As String()
        Return プロパティ名.Select(Function(n)
                                  Dim v As Object = GetType(T).GetProperty(n).GetValue(obj, Nothing)
                                  If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then v = Math.Round(CDbl(v), 小数点以下桁数)
                                  Return n & ":" & CStr(v)
                              End Function).ToArray
    End Function

    ''' <summary>Sets the fields (from the first) of the first record of TableName matching WhereString and commits; as MSIGet, no match throws.</summary>
    Public Shared Sub MSIUpdate(MSIPath As String, TableName As String, WhereString As String, Fields() As String)
        Dim objInstaller As WindowsInstaller.Installer = Nothing
        Dim objDatabase As WindowsInstaller.Database = Nothing
        Dim objView As WindowsInstaller.View = Nothing
        Try
            objInstaller = New WindowsInstaller.Installer
            objDatabase = objInstaller.OpenDatabase(MSIPath, WindowsInstaller.MsiOpenDatabaseMode.msiOpenDatabaseModeTransact)
            objView = objDatabase.OpenView("Select * FROM " & TableName & " " & WhereString)
            objView.Execute()
            Dim objRecord As WindowsInstaller.Record = objView.Fetch
            If objRecord Is Nothing Then Throw New Exception("レコードが存在しません")
            For i As Integer = 0 To Fields.Length - 1
                objRecord.StringData(i + 1) = Fields(i)
            Next
            objView.Modify(WindowsInstaller.MsiViewModify.msiViewModifyUpdate, objRecord)
            objDatabase.Commit()
        Finally
            If objView IsNot Nothing Then
                objView.Close()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objView)
            End If
            If objDatabase IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objDatabase)
            If objInstaller IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objInstaller)
        End Try
    End Sub

End Class
