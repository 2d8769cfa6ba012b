' Shared helper methods for five areas: OleDb data access, one-shot SQL against an Access file
' through the Jet 4.0 provider, finding and killing processes by name and start time, file and
' folder utilities, and FTP operations through FtpWebRequest. The methods keep no shared state;
' each call stands alone. The OleDb helpers are meant to be chained. OleDb_DataBind gets an
' adapter, fills and keys the table through OleDb_FillDataSet and attaches generated commands
' through OleDb_SetCommand. The adapter it returns is later handed to OleDb_Update to write edits
' back. FTP transfers show progress on a WaitingForm, format sizes through GetFormatByteSize, and
' a download first asks FTPファイルサイズ取得 for the total.
Imports Ionic.Zip
Imports System.IO
Imports System.Reflection
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Security.Cryptography
Imports System.Management
Imports System.Data.Sql
Imports System.Net

Partial Public Class CommonCode
    'これは主に独自メソッドを集めたクラス

    Public Shared Function OleDb_FillDataSet(ByVal DataTable As DataTable, ByVal da As OleDb.OleDbDataAdapter, Optional ByVal PrimaryKeys() As String = Nothing) As DataTable
        'Accessのデータをデータセットに入れる
        '既存のデータを削除
        If DataTable IsNot Nothing Then
            ' Clearing first makes the table hold only the new query result instead of old rows
            ' mixed with new ones.
            DataTable.Clear()
        End If
        'SQLの実行
        da.Fill(DataTable)
        ' UBound gives the last index, so the array holds one slot per key name; {"ID","Seq"}
        ' gives UBound 1 and a two-column key. The key is set after Fill so that the columns
        ' created from the query already exist.
        If PrimaryKeys IsNot Nothing Then
            Dim key_column(0 To UBound(PrimaryKeys)) As DataColumn
            For i As Integer = 0 To UBound(PrimaryKeys)
                key_column(i) = DataTable.Columns(PrimaryKeys(i))
            Next
            ' Setting PrimaryKey fails if the filled rows hold duplicate or null key values. Once
            ' set, it enables Rows.Find in OleDb_FindRow.
            DataTable.PrimaryKey = key_column
        End If
        Return DataTable
    End Function

    ''' <summary>
    ''' Needs a table whose PrimaryKey is set, as OleDb_FillDataSet does. Cr is one key value, or an
    ''' Object array in key-column order for a composite key. The result is Nothing when no row
    ''' matches.
    ''' </summary>
    Public Shared Function OleDb_FindRow(ByVal Cr As Object, ByVal TableName As String, ByVal DataSet As DataSet) As DataRow
        Dim dr As DataRow
        dr = DataSet.Tables(TableName).Rows.Find(Cr)
        Return dr
    End Function

    ''' <summary>
    ''' Columns are paired by position and must have the same names in both tables. Adding the
    ''' relation this way also creates constraints, so child rows whose key has no parent row make
    ''' the Add fail.
    ''' </summary>
    Public Shared Sub OleDB_SetRelation(ByVal RelationName As String, ByVal ParentTableName As String, ByVal ChildTableName As String, ByVal Key() As String, ByVal DataSet As Data.DataSet)
        Dim ParentColumn(0 To UBound(Key)) As DataColumn
        Dim ChildColumn(0 To UBound(Key)) As DataColumn
        For i As Integer = 0 To UBound(Key)
            ParentColumn(i) = DataSet.Tables(ParentTableName).Columns(Key(i))
            ChildColumn(i) = DataSet.Tables(ChildTableName).Columns(Key(i))
        Next
        DataSet.Relations.Add(RelationName, ParentColumn, ChildColumn)
    End Sub

    ''' <summary>
    ''' Each row is sent as an insert, update or delete according to its RowState, using the
    ''' commands attached by OleDb_SetCommand; rows that succeed are accepted.
    ''' </summary>
    Public Shared Sub OleDb_Update(ByVal DataTable As Data.DataTable, ByVal da As OleDb.OleDbDataAdapter)
        'DBに反映
        Try
            da.Update(DataTable)
        Catch ex As DBConcurrencyException
            ' An update or delete that hits zero rows is passed on; the rows not saved keep their
            ' pending changes.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Same as the overload above, but only the named table of the set is written.
    ''' </summary>
    Public Shared Sub OleDb_Update(ByVal TableName As String, ByVal DataSet As Data.DataSet, ByVal da As OleDb.OleDbDataAdapter)
        Try
            da.Update(DataSet, TableName)
        Catch ex As DBConcurrencyException
            ' Passed on as above; no table of the set loses its pending changes.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The builder derives the three commands from the adapter's SelectCommand, which must read a
    ''' single table and include a primary key or unique column. Reading them out here fixes them on
    ''' the adapter so later OleDb_Update calls use them.
    ''' </summary>
    Public Shared Sub OleDb_SetCommand(ByVal da As OleDb.OleDbDataAdapter)
        '更新・挿入・削除コマンドをDataAdapterに設定
        Dim cmdBuilder As New OleDbCommandBuilder(da)
        da.UpdateCommand = cmdBuilder.GetUpdateCommand
        da.InsertCommand = cmdBuilder.GetInsertCommand
        da.DeleteCommand = cmdBuilder.GetDeleteCommand
    End Sub

    ''' <summary>
    ''' The existing table is cleared and refilled, commands are attached, and then every row is
    ''' wrapped in one new object of TypeName, added to List in table order. TypeName must resolve
    ''' through Type.GetType, and that type needs a public constructor taking a single DataRow. List
    ''' must not be Nothing when rows exist. The adapter is returned so the caller can pass it to
    ''' OleDb_Update later.
    ''' </summary>
    Public Shared Function OleDb_DataBind(ByVal TypeName As String, ByRef List As IList, ByRef DataSet As DataSet, ByVal Connection As Object, ByVal TableName As String, ByVal strSQL As String, ByVal PrimaryKey() As String, Optional ByVal Parameters() As OleDbParameter = Nothing) As OleDbDataAdapter
        Dim dt As DataTable = DataSet.Tables(TableName)
        If List IsNot Nothing Then
            List.Clear()
        End If
        If dt IsNot Nothing Then
            dt.Clear()
        End If
        Dim da As OleDbDataAdapter = OleDb_GetDataAdapter(Connection, strSQL, Parameters)
        dt = OleDb_FillDataSet(dt, da, PrimaryKey)
        OleDb_SetCommand(da)
        For Each mydr As DataRow In dt.Rows
            'Type.GetType(TypeName)はClassの時に限る・・それ以外は?
            Dim l As Object = [Type].GetType(TypeName).GetConstructor(New Type() {[Type].GetType("System.Data.DataRow")}).Invoke(New Object() {mydr})
            ' The objects are built from the same DataRow instances the table holds.
            List.Add(l)
        Next
        Return da
    End Function

    ''' <summary>
    ''' Opens its own connection to the Access file at DB_Path, runs one statement without a
    ''' transaction, and closes the connection again.
    ''' </summary>
    Public Shared Sub OleDB_ExecuteQuery(ByVal DB_Path As String, ByVal strSQL As String)
        Dim cn As New OleDbConnection("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & DB_Path)
        cn.Open()
        Dim cm As OleDbCommand = cn.CreateCommand
        cm.CommandText = strSQL
        cm.ExecuteNonQuery()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Runs every statement in order inside one transaction, so the statements succeed or fail
    ''' together.
    ''' </summary>
    Public Shared Sub OleDB_ExecuteQuery_Trans(ByVal DB_Path As String, ByVal ParamArray strSQL() As String)
        Dim cn As New OleDbConnection
        Dim cm As New OleDbCommand
        cn.ConnectionString = "PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & DB_Path
        cn.Open()
        '↓これはトランザクション
        Dim trans As OleDbTransaction
        trans = cn.BeginTransaction()
        Dim i As Integer = 0
        cm.Connection = cn
        cm.Transaction = trans
        Try
            ' With no statements, UBound is -1, the loop is skipped and an empty transaction is
            ' committed.
            For i = 0 To UBound(strSQL)
                cm.CommandText = strSQL(i)
                cm.ExecuteNonQuery()
            Next
            ' The commit is reached only after the last statement succeeds.
            trans.Commit()
        Catch e As Exception
            ' The original error is replaced by an ArgumentException with a fixed message. The
            ' uncommitted transaction is rolled back when Finally closes the connection, so none
            ' of the statements is kept.
            Throw New ArgumentException("DB更新中に例外が発生しました")
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row, Nothing when the query returns no rows, or DBNull
    ''' when that value is null.
    ''' </summary>
    Public Shared Function OleDB_ExecuteScalar(ByVal DB_Path As String, ByVal strSQL As String) As Object
        Dim cn As New OleDbConnection("PROVIDER=MICROSOFT.JET.OLEDB.4.0;DATA SOURCE=" & DB_Path)
        cn.Open()
        Dim cm As OleDbCommand = cn.CreateCommand
        cm.CommandText = strSQL
        Dim result As Object = cm.ExecuteScalar()
        cn.Close()
        Return result
    End Function

    ''' <summary>
    ''' Returns True at once when no process has this name. When アプリケーション名 is given, the user must
    ''' confirm first, and Cancel returns False without killing anything. An empty name kills
    ''' without asking.
    ''' </summary>
    Public Shared Function すべてのプロセス終了(ByVal プロセス名 As String, Optional ByVal アプリケーション名 As String = "") As Boolean
        Dim Processes() As System.Diagnostics.Process

        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        If Processes.Length = 0 Then Return True
        If アプリケーション名 <> "" Then
            If MsgBox(GetResourceString("r161122164409300", "IxleTia.LocalizeResourceString") + "：" & アプリケーション名 & vbCrLf & GetResourceString("r161122164537844", "IxleTia.LocalizeResourceString"), MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.SystemModal) = MsgBoxResult.Ok Then
                '閉じます
            Else
                Return False
            End If
        End If
        Dim i As Integer
        ' Each process is killed and then waited for, so on return the killed processes have
        ' ended. A failure on one, such as one that has already exited, is ignored, and True is
        ' still returned.
        For i = 0 To UBound(Processes)
            Try
                '//プロセスを強制終了する
                Processes(i).Kill()
                '//終了するまで待機する
                Processes(i).WaitForExit()
            Catch ex As Exception
                '既に終了している場合など
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' The first pass finds the earliest StartTime; i = 0 seeds pday with the first process. For
    ''' start times 9:00, 9:05 and 9:10, pday is 9:00 and the other two are killed. Any process
    ''' sharing that exact earliest time is also kept.
    ''' </summary>
    Public Shared Sub プロセス初回起動以外終了(ByVal プロセス名 As String)
        Dim Processes() As System.Diagnostics.Process

        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Dim pday As DateTime = Nothing
        Dim i As Integer
        For i = 0 To UBound(Processes)
            If i = 0 Or pday > Processes(i).StartTime Then
                pday = Processes(i).StartTime
            End If
        Next
        For i = 0 To UBound(Processes)
            If pday <> Processes(i).StartTime Then
                Processes(i).Kill()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uses the same earliest-start search and returns the first process with that time, or Nothing
    ''' when none is running.
    ''' </summary>
    Public Shared Function 初回起動プロセスの取得(ByVal プロセス名 As String) As Process
        Dim Processes() As System.Diagnostics.Process

        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Dim pday As DateTime = Nothing
        Dim i As Integer
        For i = 0 To UBound(Processes)
            If i = 0 Or pday > Processes(i).StartTime Then
                pday = Processes(i).StartTime
            End If
        Next
        For i = 0 To UBound(Processes)
            If pday = Processes(i).StartTime Then
                Return Processes(i)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns whichever process GetProcessesByName lists first, which is not chosen by start time.
    ''' At least one process with this name must be running.
    ''' </summary>
    Public Shared Function 起動プロセスの取得(ByVal プロセス名 As String) As Process
        Dim prc As Process() = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Return prc(0)
    End Function
    ''' <summary>
    ''' Mirror of the earliest-kept version: the comparison is reversed, so only the most recently
    ''' started process survives.
    ''' </summary>
    Public Shared Sub プロセス最終起動以外終了(ByVal プロセス名 As String)
        Dim Processes() As System.Diagnostics.Process

        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Dim pday As DateTime = Nothing
        Dim i As Integer
        For i = 0 To UBound(Processes)
            If i = 0 Or pday < Processes(i).StartTime Then
                pday = Processes(i).StartTime
            End If
        Next

        For i = 0 To UBound(Processes)
            If pday <> Processes(i).StartTime Then
                Processes(i).Kill()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows one line per process, numbered from 1, with name, start time and main window title.
    ''' </summary>
    Public Shared Sub プロセス情報(ByVal プロセス名 As String)
        Dim Processes() As System.Diagnostics.Process
        Dim iMsg As String = ""
        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Dim i As Integer
        For i = 0 To UBound(Processes)
            iMsg = iMsg & (i + 1) & ("名前:" & Processes(i).ProcessName & ("開始時間：" & Processes(i).StartTime.ToString & ("タイトル：" & Processes(i).MainWindowTitle & vbCrLf)))
        Next
        MsgBox(iMsg, MsgBoxStyle.SystemModal)
    End Sub

    ''' <summary>
    ''' Finds the latest start time, then returns the window title of the first process with that
    ''' time. The result is "" when none is running, and it is also empty for a process without a
    ''' main window.
    ''' </summary>
    Public Shared Function 最終起動プロセス_ウィンドウタイトル(ByVal プロセス名 As String) As String
        Dim Processes() As System.Diagnostics.Process

        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Dim pday As DateTime = Nothing
        Dim i As Integer
        For i = 0 To UBound(Processes)
            If i = 0 Or pday < Processes(i).StartTime Then
                pday = Processes(i).StartTime
            End If
        Next

        For i = 0 To UBound(Processes)
            If Processes(i).StartTime = pday Then
                Return Processes(i).MainWindowTitle
            End If
        Next
        Return ""

    End Function
    ''' <summary>
    ''' Shows name, start time, main window title and handle of the running process itself.
    ''' </summary>
    Public Shared Sub 現在のプロセス情報()
        Dim iMsg As String = ""
        Dim p As Process = Process.GetCurrentProcess()
        iMsg = iMsg & ("名前:" & p.ProcessName & ("開始時間：" & p.StartTime.ToString & ("タイトル：" & p.MainWindowTitle)) & "ハンドル名:" & p.Handle.ToString)
        MsgBox(iMsg, MsgBoxStyle.SystemModal)
    End Sub

    Public Shared Function 起動中のプロセス数(ByVal プロセス名 As String) As Integer
        Dim Processes() As System.Diagnostics.Process
        Processes = System.Diagnostics.Process.GetProcessesByName(プロセス名)
        Return Processes.Length
    End Function

    ''' <summary>
    ''' Shows a save dialog on the desktop with a suggested name and returns the chosen path, or ""
    ''' on cancel.
    ''' </summary>
    Public Shared Function CSV出力先を取得(ByVal ファイル名 As String, Optional ByVal ファイル名にタイムスタンプを付けない As Boolean = False) As String
        Dim sfd As New SaveFileDialog()
        '初期表示されるファイル名を指定する
        sfd.FileName = ファイル名
        If ファイル名にタイムスタンプを付けない = False Then
            ' For ファイル名 "report", the suggestion becomes "report." plus the current time as
            ' yyyy.MM.dd.HH.mm.ss and ".csv". Without the timestamp, the name is used as given,
            ' with no ".csv" added.
            sfd.FileName &= "." & Format(Now, "yyyy.MM.dd.HH.mm.ss") & ".csv"
        End If
        '初期表示するディレクトリを指定する
        'カレントディレクトリを表示する場合は、"./"などとする
        sfd.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
        '[ファイルの種類]に表示される選択肢を指定する
        sfd.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        '[ファイルの種類]ではじめに選択されるものを指定する
        sfd.FilterIndex = 1
        sfd.Title = "出力先のファイルを選択してください"
        'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
        sfd.RestoreDirectory = True
        '既に存在するファイル名を指定したとき警告する
        'デフォルトでTrueなので指定する必要はない
        '存在するファイルを指定したときに警告を表示する
        sfd.OverwritePrompt = True
        '存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        sfd.CheckPathExists = True
        'ダイアログを表示する
        If sfd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Return sfd.FileName
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Each character that is invalid in a file name becomes "_"; "a/b:c" becomes "a_b_c".
    ''' </summary>
    Public Shared Function ファイル名として無効な文字を_に置き換える(ByVal s As String) As String
        Dim sret As String = s
        For Each invalidChar As Char In Path.GetInvalidFileNameChars()
            sret = sret.Replace(invalidChar, "_")
        Next
        Return sret
    End Function

    ''' <summary>
    ''' Every occurrence of each listed character is removed; "a-b-c" with {"-"c} gives "abc".
    ''' </summary>
    Public Shared Function 文字列から指定した文字を全て削除する(ByVal s As String, ByVal characters As Char()) As String
        Dim sb As New StringBuilder(s)
        For Each c As Char In characters
            sb.Replace(c.ToString(), "")
        Next
        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Removes the same characters that the "_" version replaces, in one pass. They are joined into
    ''' a single regex character class, and Regex.Escape keeps characters such as "\" and "*"
    ''' literal; "a/b:c" gives "abc".
    ''' </summary>
    Public Shared Function ファイル名に使えない文字を削除(ByVal fileName As String) As String
        Dim invalidChars As Char() = Path.GetInvalidFileNameChars()
        Dim pattern As String = New String(invalidChars)
        Dim escapedPattern As String = String.Format("[{0}]", Regex.Escape(pattern))
        Return Regex.Replace(fileName, escapedPattern, "")
    End Function

    ''' <summary>
    ''' Reads the whole file as one string. A byte order mark in the file takes precedence over the
    ''' encoding given.
    ''' </summary>
    Public Shared Function 文字コードを指定してテキストファイルを読み込む(ByVal file As String, ByVal encoding As Encoding) As String
        Dim reader As StreamReader = New StreamReader(file, encoding)
        Dim str As String = reader.ReadToEnd()
        reader.Close()
        Return str
    End Function

    ''' <summary>
    ''' The file is created or overwritten, never appended to.
    ''' </summary>
    Public Shared Sub 文字コードを指定してテキストファイルに書き込む(ByVal text As String, ByVal file As String, ByVal encoding As Encoding)
        Dim writer As StreamWriter = New StreamWriter(file, False, encoding)
        writer.Write(text)
        writer.Close()
    End Sub

    ''' <summary>
    ''' Returns only the last folder name of the parent; for "C:\a\b\c.txt" that is "b".
    ''' </summary>
    Public Shared Function 親フォルダ名のみを取得(ByVal p As String) As String
        Return IO.Directory.GetParent(p).Name
    End Function

    ''' <summary>
    ''' A missing source is silently skipped. Otherwise the target folder is created if needed, and
    ''' an existing target is overwritten.
    ''' </summary>
    Public Shared Sub 存在すればコピー(ByVal source As String, ByVal target As String)
        Try
            If File.Exists(source) Then
                Dim myimgpath As String = System.IO.Path.GetDirectoryName(target)
                フォルダが存在しなければ作成する(myimgpath)
                ' After the copy, the read-only flag is cleared on the target, so a later
                ' overwriting copy to the same path does not fail on it.
                File.Copy(source, target, True)
                ファイルの属性をリセット(target)
            End If
        Catch ex As Exception
            ' Every failure is rethrown as ArgumentException, with the source path and the
            ' original message in the text.
            Throw New ArgumentException("コピーできませんでした：" + vbCrLf + source + vbCrLf + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A path that does not exist gives False here, and also in the file check below.
    ''' </summary>
    Public Shared Function パスがフォルダであるか(ByVal p As String) As Boolean
        Return Directory.Exists(p)
    End Function

    Public Shared Function パスがファイルであるか(ByVal p As String) As Boolean
        Return File.Exists(p)
    End Function

    ''' <summary>
    ''' CreateDirectory also creates any missing parent folders.
    ''' </summary>
    Public Shared Sub フォルダが存在しなければ作成する(ByVal フォルダ As String)
        If Not Directory.Exists(フォルダ) Then
            Directory.CreateDirectory(フォルダ)
        End If
    End Sub

    ''' <summary>
    ''' When ReadOnly is set, all attributes are replaced by Normal, so flags such as Hidden are
    ''' cleared too.
    ''' </summary>
    Private Shared Sub ファイルの属性をリセット(ByVal ファイルパス As String)
        Dim fi As New System.IO.FileInfo(ファイルパス)
        If (fi.Attributes And System.IO.FileAttributes.ReadOnly) > 0 Then
            'ファイルを常に上書きする場合
            fi.Attributes = System.IO.FileAttributes.Normal
        End If
    End Sub

    ''' <summary>
    ''' All three file times are set to the same value.
    ''' </summary>
    Public Shared Sub ファイル属性を設定_タイムスタンプ(ByVal file As String, ByVal timestamp As DateTime)
        System.IO.File.SetCreationTime(file, timestamp)
        System.IO.File.SetLastWriteTime(file, timestamp)
        System.IO.File.SetLastAccessTime(file, timestamp)
    End Sub

    ''' <summary>
    ''' Same as the file version, applied to a folder.
    ''' </summary>
    Public Shared Sub フォルダ属性を設定_タイムスタンプ(ByVal dir As String, ByVal timestamp As DateTime)
        Directory.SetCreationTime(dir, timestamp)
        Directory.SetLastWriteTime(dir, timestamp)
        Directory.SetLastAccessTime(dir, timestamp)
    End Sub

    ''' <summary>
    ''' The formatted text is written into a 64-character buffer pre-filled with Chr(0), and the
    ''' unused trailing nulls are trimmed off before returning.
    ''' </summary>
    Public Shared Function GetFormatByteSize(ByVal myFileSize As Decimal) As String
        Dim strTemp As String
        Dim lngX As Integer
        strTemp = New String(Chr(0), 64)
        lngX = StrFormatByteSize64A(myFileSize, strTemp, strTemp.Length)
        Return (strTemp.TrimEnd(Chr(0)))
    End Function
#Region "FTPファイルフォルダ"
    ''' <summary>
    ''' Maps the operation kind to the FTP command DELE, MKD or RMD and sends a single request.
    ''' WebException is passed to the caller; any other error only shows a message box.
    ''' </summary>
    Public Shared Sub FTPファイルフォルダ操作(ByVal target As String, ByVal ftpCredential As System.Net.NetworkCredential, ByVal FTPファイルフォルダ操作区分 As FTPファイルフォルダ操作区分)

        Try
            Dim u As New Uri(target)

            Dim req As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(u), System.Net.FtpWebRequest)
            '認証情報を設定
            req.Credentials = ftpCredential
            '操作区分に応じてメソッドを指定
            Select Case FTPファイルフォルダ操作区分
                Case FTPファイルフォルダ操作区分.ファイル削除
                    req.Method = "DELE"
                Case FTPファイルフォルダ操作区分.フォルダ作成
                    req.Method = "MKD"
                Case FTPファイルフォルダ操作区分.フォルダ削除
                    req.Method = "RMD"
            End Select

            'サーバーからの応答を受信するためのFtpWebResponseを取得
            Dim ftpRes As System.Net.FtpWebResponse =
                DirectCast(req.GetResponse(), System.Net.FtpWebResponse)
            '閉じる
            ftpRes.Close()
        Catch ex As Net.WebException
            Throw ex
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
        End Try
    End Sub
    Public Shared Function FTPディレクトリリスト取得(ByVal target As String, ByVal ftpCredential As System.Net.NetworkCredential) As String()
        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        Dim ss() As String = target.Split(New Char() {"/"c})
        w.msg.Text = GetResourceString("r161122164643746", "IxleTia.LocalizeResourceString") + "：" & vbCrLf & ss(UBound(ss))
        w.Show()
        w.Refresh()
        Application.DoEvents()
        Try
            Dim req As System.Net.FtpWebRequest =
                DirectCast(System.Net.WebRequest.Create(target), System.Net.FtpWebRequest)
            '認証情報を設定
            req.Credentials = ftpCredential
            'Method
            req.Method = "NLST"
            ' NLST returns bare names, one per line, and they are decoded as Shift_JIS.
            req.UsePassive = True
            '応答を受信するFtpWebResponseを取得
            '現在のディレクトリの一覧を取得
            Dim items As New List(Of String)
            Using ftpRes As System.Net.FtpWebResponse =
            DirectCast(req.GetResponse(), System.Net.FtpWebResponse)
                Using reader As New System.IO.StreamReader(
                    ftpRes.GetResponseStream(),
                    System.Text.Encoding.GetEncoding("shift_jis"))
                    Do
                        Dim s As String = reader.ReadLine()
                        If s Is Nothing Then
                            Exit Do
                        End If
                        items.Add(s)
                    Loop
                End Using
            End Using
            w.Close()
            Return items.ToArray
        Catch ex As Net.WebException
            ' A 550 reply is recognised by matching the Japanese error text, so only that
            ' localized message gives Nothing; other WebExceptions go to the caller. Finally
            ' closes the form on every path.
            If ex.Message Like "*リモート サーバーがエラーを返しました: (550) ファイルが使用できません *" Then
                Return Nothing
            Else
                Throw ex
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
            Return Nothing
        Finally
            w.Close()
        End Try

    End Function

    ''' <summary>
    ''' MDTM puts the file time in LastModified, which becomes a String when assigned to s1. Any
    ''' failure returns "".
    ''' </summary>
    Public Shared Function FTPファイル更新日取得(ByVal target As String, ByVal ftpCredential As System.Net.NetworkCredential) As String
        Try
            Dim u As New Uri(target)

            Dim req As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(u), System.Net.FtpWebRequest)
            '認証情報を設定
            req.Credentials = ftpCredential
            'Method
            req.Method = "MDTM"

            Dim ss() As String = target.Split(New Char() {"/"c})
            Dim ftpRes As System.Net.FtpWebResponse =
                DirectCast(req.GetResponse(), System.Net.FtpWebResponse)
            Dim s1 As String = ftpRes.LastModified
            ftpRes.Close()

            Return s1
        Catch
            Return ""

        Finally

        End Try
    End Function
    ''' <summary>
    ''' The size comes from ContentLength of the SIZE reply. Errors are not caught, so a failure
    ''' stops FTPダウンロード before any transfer begins.
    ''' </summary>
    Public Shared Function FTPファイルサイズ取得(ByVal file As String, ByVal ftpCredential As System.Net.NetworkCredential) As Long
        Dim u As New Uri(file)

        Dim req As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(u), System.Net.FtpWebRequest)
        '認証情報を設定
        req.Credentials = ftpCredential
        'Method
        req.Method = "SIZE"

        Dim ftpRes As System.Net.FtpWebResponse =
            DirectCast(req.GetResponse(), System.Net.FtpWebResponse)

        Dim s1 As Long = ftpRes.ContentLength
        ftpRes.Close()
        Return s1

    End Function
    ''' <summary>
    ''' RenameTo holds the new name sent with the rename command. Errors only show a message box, so
    ''' the caller cannot tell whether the rename happened.
    ''' </summary>
    Public Shared Sub FTPファイル名変更(ByVal target As String, ByVal NewName As String, ByVal ftpCredential As System.Net.NetworkCredential)
        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        Dim ss() As String = target.Split(New Char() {"/"c})
        w.msg.Text = GetResourceString("r161122164733065", "IxleTia.LocalizeResourceString") + "：" & vbCrLf & ss(UBound(ss))
        w.Show()
        w.Refresh()
        Application.DoEvents()
        Try
            Dim u As New Uri(target)

            Dim req As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(u), System.Net.FtpWebRequest)
            '認証情報を設定
            req.Credentials = ftpCredential
            'Method
            req.Method = "RENAME"
            req.RenameTo = NewName

            '応答を受信するFtpWebResponseを取得
            Dim ftpRes As System.Net.FtpWebResponse =
                DirectCast(req.GetResponse(), System.Net.FtpWebResponse)
            '閉じる
            ftpRes.Close()
            w.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
        Finally
            w.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uploads in 8 KB chunks. The first read happens before the loop, so the loop runs at least
    ''' once.
    ''' </summary>
    Public Shared Sub FTPアップロード(ByVal source As String, ByVal target As String, ByVal ftpCredential As System.Net.NetworkCredential)
        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        Try
            w.msg.Text = GetResourceString("r161121171248962", "IxleTia.LocalizeResourceString")
            w.Show()
            w.Refresh()
            Application.DoEvents()

            Dim starttime As DateTime = Now()
            Dim target_uri As New Uri(target)
            Dim source_filepath As String = source

            Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(target_uri), System.Net.FtpWebRequest)
            '認証情報を設定
            request.Credentials = ftpCredential
            'メソッドにSTORを指定してファイルをアップロード
            request.Method = "STOR"
            'UseBinaryをFalseにするとASCIIモードとなる
            request.KeepAlive = True
            request.UseBinary = True
            request.UsePassive = True

            Dim strm As System.IO.Stream = request.GetRequestStream()
            Dim fs As New System.IO.FileStream(
                source_filepath,
                System.IO.FileMode.Open,
                System.IO.FileAccess.Read)
            Dim readSize As Integer
            Dim buff(8192 - 1) As Byte
            readSize = fs.Read(buff, 0, buff.Length)

            Dim filesize As String = GetFormatByteSize(fs.Length)
            Do
                ' fs.Position counts bytes read so far, including the chunk about to be written.
                ' For 20000 bytes, the progress shows 8192, then 16384, then 20000, and the next
                ' read returns 0 and ends the loop.
                w.msg.Text = GetResourceString("r161122164838266", "IxleTia.LocalizeResourceString") + "：" & vbCrLf & New System.IO.FileInfo(source).Name & vbCrLf & GetFormatByteSize(fs.Position) + "/" + filesize
                w.Show()
                w.Refresh()
                Application.DoEvents()
                strm.Write(buff, 0, readSize)
                readSize = fs.Read(buff, 0, buff.Length)
            Loop While readSize > 0
            fs.Close()
            fs = Nothing
            ' The request stream is closed before GetResponse, because the server completes the
            ' upload only then. Only WebException is caught here; file errors reach the caller
            ' after Finally closes the form.
            strm.Close()
            strm = Nothing

            Dim ftpRes As System.Net.FtpWebResponse =
                DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
            ftpRes.Close()
            w.Close()
        Catch ex As Net.WebException
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
        Finally
            w.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A separate SIZE request gives the total for the progress text before the RETR download
    ''' starts. The local file is created or overwritten.
    ''' </summary>
    Public Shared Sub FTPダウンロード(ByVal source As String, ByVal target As String, ByVal ftpCredential As System.Net.NetworkCredential)
        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        Try
            w.msg.Text = GetResourceString("r161122164906290", "IxleTia.LocalizeResourceString") + "：" & vbCrLf & New System.IO.FileInfo(target).Name
            w.Show()
            w.Refresh()
            Application.DoEvents()


            Dim starttime As DateTime = Now()
            Dim filesize As String = GetFormatByteSize(FTPファイルサイズ取得(source, ftpCredential))
            Dim source_uri As New Uri(source)
            Dim target_filepath As String = target


            Dim request As System.Net.FtpWebRequest =
                DirectCast(System.Net.WebRequest.Create(source_uri), System.Net.FtpWebRequest)
            '認証情報を設定
            request.Credentials = ftpCredential
            'メソッドにRETRを指定してファイルをダウンロード
            request.Method = "RETR"
            'UseBinaryをFalseにするとASCIIモードとなる
            request.KeepAlive = True
            ' Binary mode receives the file bytes unchanged.
            request.UseBinary = True
            request.UsePassive = True

            'ファイルをダウンロードする
            Dim response As System.Net.FtpWebResponse =
                DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
            Dim resStrm As System.IO.Stream = response.GetResponseStream()
            Dim fs As New System.IO.FileStream(
                target_filepath,
                System.IO.FileMode.Create,
                System.IO.FileAccess.Write)
            Dim buff(1024 - 1) As Byte
            Dim bytes As Integer

            ' Nothing assigned to a Long gives 0.
            Dim trancferSize As Long = Nothing
            Do
                bytes = resStrm.Read(buff, 0, buff.Length)
                trancferSize += bytes
                ' Progress is updated before the zero-byte check, so the last display shows the
                ' full count.
                w.msg.Text = GetResourceString("r161122164925794", "IxleTia.LocalizeResourceString") + "：" & vbCrLf & New System.IO.FileInfo(target).Name & vbCrLf & GetFormatByteSize(trancferSize) + "/" + filesize

                w.Show()
                w.Refresh()
                Application.DoEvents()
                If bytes = 0 Then
                    Exit Do
                End If
                fs.Write(buff, 0, bytes)
            Loop
            fs.Close()
            resStrm.Close()
            w.Close()
            response.Close()
            w.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
        Finally
            w.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sends PWD with KeepAlive False, so the connection used for this request is closed after it
    ''' completes. The reply itself is discarded.
    ''' </summary>
    Public Shared Sub FTP切断(ByVal target As String, ByVal ftpCredential As System.Net.NetworkCredential)
        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        Try


            w.msg.Text = GetResourceString("r161122164948570", "IxleTia.LocalizeResourceString")
            w.Show()
            w.Refresh()
            Application.DoEvents()


            '要求を作成する 
            Dim req As System.Net.FtpWebRequest =
                DirectCast(System.Net.WebRequest.Create(target), System.Net.FtpWebRequest)
            'ユーザー名とパスワードを指定する
            req.Credentials = ftpCredential
            'メソッドにPWDを指定する
            req.Method = "PWD"
            '要求の完了後に接続を閉じる
            req.KeepAlive = False
            Using res As System.Net.FtpWebResponse =
                DirectCast(req.GetResponse(), System.Net.FtpWebResponse)
            End Using
            w.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
        Finally
            w.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Deletes the file only when it exists, so a missing file is not an error.
    ''' </summary>
    Public Shared Sub ファイルが存在すれば削除(ByVal File As String)
        If System.IO.File.Exists(File) Then
            System.IO.File.Delete(File)
        End If
    End Sub
    Public Shared Sub フォルダが存在すれば削除(ByVal Folder As String)
        If System.IO.Directory.Exists(Folder) Then
            ' Recursive delete: the folder goes together with everything it contains.
            System.IO.Directory.Delete(Folder, True)
        End If
    End Sub

End Class
