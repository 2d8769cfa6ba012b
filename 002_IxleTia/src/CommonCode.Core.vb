Imports System.IO
Imports System.Runtime.CompilerServices

' Members of CommonCode that its callers use and the class lacked.
Partial Public Class CommonCode

    Public Enum FTPファイルフォルダ操作区分
        ファイル削除
        フォルダ作成
        フォルダ削除
    End Enum

    ''' <summary>Get判定文字列 lists 文字列 for each element whose 判定要素 is False.</summary>
    Public Class 判定文字列要素
        Public Property 判定要素 As Boolean
        Public Property 文字列 As String
        Public Sub New(ByVal 判定要素 As Boolean, ByVal 文字列 As String)
            Me.判定要素 = 判定要素
            Me.文字列 = 文字列
        End Sub
    End Class

    Public Enum デジタル署名区分
        GrobalSign
        Comodo_BeforeNet4
        Comodo_AfterNet4
    End Enum

    Partial Public Class SEDファイル構成
        Public Property AppLaunched As String
        Public Property FILE As String() = {}
        Public Property SourceFiles As String
    End Class

    ''' <summary>Sets timerevent once the given seconds have passed.</summary>
    Private Class Timer
        ''' <summary>
        ''' The ManualResetEvent starts unsignalled. Once the timer callback sets it, it stays
        ''' signalled, so any thread waiting on it is released, whether it began waiting before or
        ''' after the deadline.
        ''' </summary>
        Public ReadOnly timerevent As New System.Threading.ManualResetEvent(False)
        ''' <summary>
        ''' Holding the System.Threading.Timer in a field keeps it referenced, and able to fire, for
        ''' as long as this object is alive.
        ''' </summary>
        Private ReadOnly m_Timer As System.Threading.Timer
        Public Sub New(ByVal 秒 As Double)
            ' The due time is in milliseconds and the period is Infinite, so the callback runs
            ' once. For example, 1.5 seconds gives 1500 ms and 0 fires at once. CInt rounds
            ' fractions and throws OverflowException beyond about 24.8 days (2147483647 ms).
            m_Timer = New System.Threading.Timer(Sub(state) timerevent.Set(), Nothing, CInt(秒 * 1000), System.Threading.Timeout.Infinite)
        End Sub
    End Class

    ''' <summary>Binary serialization of an object to a file, run on its own thread by シリアル化.</summary>
    Public Class シリアル化_Thread
        Private ReadOnly m_Object As Object
        Private ReadOnly m_Path As String
        Public Sub New(ByVal オブジェクト As Object, ByVal パス As String)
            m_Object = オブジェクト
            m_Path = パス
        End Sub
        Public Sub ThreadProc()
            ' FileMode.Create replaces any existing file. BinaryFormatter throws
            ' SerializationException when the object graph holds a type not marked serializable.
            Using fs As New FileStream(m_Path, FileMode.Create)
                Call New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(fs, m_Object)
            End Using
        End Sub
    End Class

    Public Class XMLシリアル化クラス
        Private ReadOnly m_Object As Object
        Private ReadOnly m_Path As String
        Public Sub New(ByVal オブジェクト As Object, ByVal パス As String)
            m_Object = オブジェクト
            m_Path = パス
        End Sub
        Public Sub シリアル化()
            Using fs As New FileStream(m_Path, FileMode.Create)
                ' The serializer is built from the object's runtime type, so a derived instance is
                ' written with its own members. That type needs a public parameterless
                ' constructor.
                Call New System.Xml.Serialization.XmlSerializer(m_Object.GetType).Serialize(fs, m_Object)
            End Using
        End Sub
    End Class

    ''' <summary>An adapter for the SQL on the connection (an OleDbConnection or a connection string).</summary>
    Public Shared Function OleDb_GetDataAdapter(ByVal Connection As Object, ByVal strSQL As String, Optional ByVal Parameters() As OleDb.OleDbParameter = Nothing) As OleDb.OleDbDataAdapter
        ' Anything that is not an OleDbConnection is taken as a connection string and gets a fresh
        ' connection. During Fill the adapter opens and closes a closed connection itself, so
        ' callers need not open it.
        Dim cn = TryCast(Connection, OleDb.OleDbConnection)
        If cn Is Nothing Then cn = New OleDb.OleDbConnection(CStr(Connection))
        Dim da As New OleDb.OleDbDataAdapter(strSQL, cn)
        ' Parameters are added to the select command only. OleDb binds them by position to the ?
        ' placeholders, so their order must match the order in strSQL.
        If Parameters IsNot Nothing Then da.SelectCommand.Parameters.AddRange(Parameters)
        Return da
    End Function

#Region "配列を操作する"

    Public Shared Sub 配列の末尾に値を追加(Of T)(ByRef 配列() As T, ByVal 値 As T)
        If 配列 Is Nothing Then 配列 = {}
        ' The array grows by one and 値 goes into the last slot: a 3-element array becomes indices
        ' 0..3 with 値 at 3. A Nothing array first becomes empty, so the result has one element.
        ' ByRef lets the new array replace the caller's variable.
        ReDim Preserve 配列(配列.Length)
        配列(配列.Length - 1) = 値
    End Sub

    Public Shared Sub 配列の末尾に値を追加(Of T)(ByRef 配列() As T, ByVal 値() As T)
        If 配列 Is Nothing Then 配列 = {}
        ' A Nothing 値 leaves the array as it is, or empty if it was Nothing. Otherwise Concat
        ' builds a new array with 値's elements after the existing ones.
        If 値 Is Nothing Then Exit Sub
        配列 = 配列.Concat(値).ToArray
    End Sub

    Public Shared Sub 配列の先頭に値を追加(Of T)(ByRef 配列() As T, ByVal 値 As T)
        ' Builds a new array with 値 at index 0 and the old elements shifted up by one.
        If 配列 Is Nothing Then 配列 = {}
        配列 = {値}.Concat(配列).ToArray
    End Sub

    Public Shared Sub 配列の指定要素を削除(Of T)(ByRef 配列() As T, ByVal 条件 As Func(Of T, Boolean))
        ' Keeps only the elements for which 条件 is False. Unlike the add methods, a Nothing array
        ' stays Nothing.
        If 配列 Is Nothing Then Exit Sub
        配列 = 配列.Where(Function(x) Not 条件(x)).ToArray
    End Sub

#End Region

    Public Shared Function NothingToAnyValue(Of T)(ByVal 値 As Object, ByVal Nothingの場合の値 As T) As T
        If 値 Is Nothing Then Return Nothingの場合の値
        ' CTypeDynamic converts at run time from the value's actual type, so for T = Integer the
        ' string "12" becomes 12.
        Return CTypeDynamic(Of T)(値)
    End Function

    Public Shared Function GetEnumNameFromEnumValue(Of T)(ByVal 値 As Object) As String
        ' Returns Nothing when 値 matches no member of T.
        Return [Enum].GetName(GetType(T), 値)
    End Function

    Public Shared Function DBNullToNothing(ByVal 値 As Object) As Object
        If IsDBNull(値) Then Return Nothing
        Return 値
    End Function

    ''' <summary>Copies every readable and writable public property of コピー元 onto コピー先.</summary>
    Public Shared Sub プロパティ値をコピーする(ByVal コピー先 As Object, ByVal コピー元 As Object)
        For Each p In コピー元.GetType.GetProperties
            Dim q = コピー先.GetType.GetProperty(p.Name)
            ' Target properties are matched by name only and indexers are skipped. A value whose
            ' type doesn't fit the target property makes SetValue throw.
            If p.CanRead AndAlso q IsNot Nothing AndAlso q.CanWrite AndAlso p.GetIndexParameters.Length = 0 Then
                q.SetValue(コピー先, p.GetValue(コピー元, Nothing), Nothing)
            End If
        Next
    End Sub

    Private Shared Function CSV項目(ByVal 値 As Object) As String
        ' Nothing and DBNull both become an empty field.
        Dim s As String = If(値 Is Nothing OrElse IsDBNull(値), "", 値.ToString)
        ' Only fields holding a comma, quote, CR or LF are quoted, with inner quotes doubled:
        ' a"b,c becomes "a""b,c".
        If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            s = """" & s.Replace("""", """""") & """"
        End If
        Return s
    End Function

    ''' <summary>Writes the table as CSV (header line of column names, Shift_JIS unless an encoding name is given).</summary>
    Public Shared Sub DataTableToCSV(ByVal dt As DataTable, ByVal ファイル名 As String, Optional ByVal エンコード As String = "", Optional ByVal 追記 As Boolean = False)
        ' An empty エンコード means Shift_JIS. Otherwise the name goes to GetEncoding, which throws for
        ' an unknown name.
        Dim enc = If(エンコード = "", System.Text.Encoding.GetEncoding("Shift_JIS"), System.Text.Encoding.GetEncoding(エンコード))
        Using sw As New StreamWriter(ファイル名, 追記, enc)
            ' The header line is written on every call, including when 追記 appends to an existing
            ' file.
            sw.WriteLine(String.Join(",", dt.Columns.Cast(Of DataColumn).Select(Function(c) CSV項目(c.ColumnName))))
            For Each r As DataRow In dt.Rows
                sw.WriteLine(String.Join(",", r.ItemArray.Select(Function(v) CSV項目(v))))
            Next
        End Using
    End Sub

    ''' <summary>Writes the list view's rows as CSV, the column headers first when ヘッダーを出力.</summary>
    Public Shared Sub ExportCSVFromListViewItems(ByVal lv As ListView, ByVal ファイル名 As String,
                                                 Optional ByVal 出力する列() As Integer = Nothing, Optional ByVal エンコード As System.Text.Encoding = Nothing,
                                                 Optional ByVal ヘッダーを出力 As Boolean = True, Optional ByVal 出力する行() As ListViewItem = Nothing)
        ' If(a, b) takes 出力する列 when it is given, and otherwise every column index in order.
        Dim cols = If(出力する列, Enumerable.Range(0, lv.Columns.Count).ToArray)
        Dim rows As IEnumerable(Of ListViewItem) = If(出力する行, lv.Items.Cast(Of ListViewItem).ToArray)
        Using sw As New StreamWriter(ファイル名, False, If(エンコード, System.Text.Encoding.GetEncoding("Shift_JIS")))
            If ヘッダーを出力 Then sw.WriteLine(String.Join(",", cols.Select(Function(i) CSV項目(lv.Columns(i).Text))))
            For Each item In rows
                ' SubItems(0) is the item's own text. A row with fewer subitems than the column
                ' index gets an empty field.
                sw.WriteLine(String.Join(",", cols.Select(Function(i) CSV項目(If(i < item.SubItems.Count, item.SubItems(i).Text, "")))))
            Next
        End Using
    End Sub

    Public Shared Function IsValidEmail(ByVal email As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(email, "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ''' <summary>wininet's InternetGetConnectedState, answered from the network interfaces.</summary>
    Private Shared Function InternetGetConnectedState(ByRef lpdwFlags As Integer, ByVal dwReserved As Integer) As Boolean
        ' The flags always come back 0. The result is True whenever the machine has any network
        ' connection, which does not show that the internet is reachable.
        lpdwFlags = 0
        Return System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable()
    End Function

    ''' <summary>shlwapi's StrFormatByteSize64A ("1.50 KB" form).</summary>
    Private Shared Function StrFormatByteSize64A(ByVal qdw As Long, ByRef pszBuf As String, ByVal cchBuf As Integer) As Integer
        Dim units = {"bytes", "KB", "MB", "GB", "TB"}
        Dim v As Double = qdw
        Dim u As Integer = 0
        ' Divides by 1024 until the value is below 1024 or the unit reaches TB: 1536 gives 1.5
        ' with unit 1.
        While v >= 1024 AndAlso u < units.Length - 1
            v /= 1024
            u += 1
        End While
        ' Below 1024 the byte count is printed whole, as in "500 bytes". Otherwise the number gets
        ' 2 decimals under 10, 1 under 100 and none above: 1536 gives "1.50 KB", and 150000
        ' (146.48) gives "146 KB". The return value is the text's length.
        pszBuf = If(u = 0, qdw & " " & units(0), v.ToString(If(v < 10, "0.00", If(v < 100, "0.0", "0"))) & " " & units(u))
        Return pszBuf.Length
    End Function

End Class

''' <summary>The array helpers of CommonCode, also callable as extensions (DalrorioCloudObjs.配列の末尾に値を追加(x)).</summary>
Public Module CommonCode配列拡張
    ''' <summary>
    ''' With ByRef on the extended parameter, x.配列の末尾に値を追加(v) replaces x itself with the grown
    ''' array.
    ''' </summary>
    <Extension>
    Public Sub 配列の末尾に値を追加(Of T)(ByRef 配列() As T, ByVal 値 As T)
        CommonCode.配列の末尾に値を追加(配列, 値)
    End Sub
    <Extension>
    Public Sub 配列の末尾に値を追加(Of T)(ByRef 配列() As T, ByVal 値() As T)
        CommonCode.配列の末尾に値を追加(配列, 値)
    End Sub
    <Extension>
    Public Sub 配列の指定要素を削除(Of T)(ByRef 配列() As T, ByVal 条件 As Func(Of T, Boolean))
        CommonCode.配列の指定要素を削除(配列, 条件)
    End Sub
End Module
