' Shared helpers for a Windows Forms application: Word automation, simple statistics, enum and
' resource lookups, control walking, MSI table access, dictionary access and random passwords.
' Each method stands alone and keeps no state between calls. The only fixed order is inside
' methods, such as opening and releasing COM objects or showing download dialogs before copying
' their results. Several helpers call each other, such as the enum lookups, the ListView builder
' with 配列の末尾に値を追加, and パスワード生成 with GeneratePassword.
Option Explicit On
Imports System.Data
Imports Microsoft.Office.Interop
Imports Ionic.Zip
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Reflection
Imports System.Management
Imports System.Xml.Linq
Imports Microsoft.VisualBasic.FileIO
Partial Public Class CommonCode

    Public Shared Sub OpenWordDocument(ByVal WordDocument As String)
        ' A new Word instance is started on every call and left running and visible, so the user
        ' owns the opened document and the process.
        Dim Application As Word.Application = New Word.Application()
        Application.Visible = True
        Application.Documents.Open(WordDocument)
    End Sub
    ''' <summary>
    ''' WordDocumentをPdfDocumentに書き出す。
    ''' 注意：
    ''' WordDocumentを開きっぱなしであることも問わない。
    ''' PdfDocumentが既存であったとしても問わず上書きする。
    ''' </summary>
    ''' <param name="WordDocuments"></param>
    ''' <param name="PdfDocuments"></param>
    ''' <remarks></remarks>
    Public Shared Sub ExportPdfDocumentsFromWordDocuments(ByVal WordDocuments As String(), ByVal PdfDocuments As String())
        ' The two arrays are parallel: the i-th Word file is written to the i-th PDF path, so a
        ' count mismatch is rejected before Word is started.
        Dim NotSameCount As Boolean = WordDocuments.Count <> PdfDocuments.Count
        If NotSameCount Then
            Throw New Exception("WordDocumentsとPdfDocumentsの数が不一致です")
        End If
        Dim Application As Word.Application = New Word.Application()
        Application.Visible = True
        Try
        For i As Integer = 0 To WordDocuments.Count - 1
            Application.Documents.Open(WordDocuments(i))
            ' The document just opened becomes the active one, so ActiveDocument is the i-th file
            ' when the export runs.
            Application.ActiveDocument.ExportAsFixedFormat(PdfDocuments(i), Word.WdExportFormat.wdExportFormatPDF,,,,,,,,,,,,)
            Application.ActiveDocument.Close(Type.Missing, Type.Missing, Type.Missing)
        Next i
        Finally
        ' Quitting in Finally ends the Word instance even when an open or export fails partway; 0
        ' asks Word not to save changes.
        Application.Quit(0, Type.Missing, Type.Missing)
        End Try
    End Sub
    Public Shared Function 小数点以下文字列表現(ByVal 数値 As Double, ByVal 小数点以下桁数 As Integer) As String
        ' The format string is "0." followed by one zero per decimal place, so 3.14159 with 2
        ' places is rounded to 3.14 and formatted with "0.00", giving "3.14".
        Dim Text数値 As String = New String("0"c, 小数点以下桁数)
        ' Math.Round without a mode rounds midpoints to even, so the rounded value can differ from
        ' schoolbook rounding at exact halves.
        Dim 丸め数 As Double = Math.Round(数値, 小数点以下桁数)
        Return Format(丸め数, "0." & Text数値)
    End Function
    ''' <summary>
    ''' オフィス区分から色を取得する（Word：青　Excel：緑　PowerPoint：オレンジ　それ以外：黒）
    ''' </summary>
    ''' <param name="Office区分"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetOfficeColor(ByVal Office区分 As String) As Color
        ' Matching is on exact strings; any other value, including Nothing, falls to black.
        Select Case Office区分
            Case "Word"
                Return Color.Blue
            Case "Excel"
                Return Color.Green
            Case "PowerPoint"
                Return Color.Orange
            Case Else
                Return Color.Black
        End Select
    End Function
    Public Shared Function ヒストグラム階級数(データ数 As Integer) As Double
        ' 1 + log2(n) classes: 64 data points give 1 + 6 = 7. The result is not rounded, and 0
        ' data points give negative infinity.
        Return 1 + Math.Log(データ数) / Math.Log(2)
    End Function
    Public Shared Function 標準偏差(values As Double()) As Double
        ' Population standard deviation (divides by n, not n-1): {2,4,4,4,5,5,7,9} has mean 5 and
        ' squared deviations summing to 32, so 32/8 = 4 and the result is 2. An empty array makes
        ' Average throw.
        Dim ave As Double = values.Average()
        Dim dif As Double = 0
        For i As Integer = 0 To values.Count - 1
            Dim x As Double = values(i) - ave
            dif += x ^ 2
        Next
        Dim a As Double = dif / values.Count
        Dim ret As Double = Math.Sqrt(a)
        Return ret
    End Function
    Public Shared Function 標準偏差(values As Integer()) As Double
        Dim ave As Double = values.Average()
        Dim dif As Double = 0
        For i As Integer = 0 To values.Count - 1
            Dim x As Double = values(i) - ave
            dif += x ^ 2
        Next
        Dim a As Double = dif / values.Count
        Dim ret As Double = Math.Sqrt(a)
        Return ret
    End Function
    ''' <summary>
    ''' Even counts average the two middle sorted values: {4,1,3,2} sorts to 1,2,3,4, giving (2+3)/2
    ''' = 2.5. Odd counts take the middle element. An empty array counts as even, and
    ''' ElementAtOrDefault then yields 0 for both sides, so the result is 0.
    ''' </summary>
    Public Shared Function 中央値(values As Double()) As Double
        If values.Count Mod 2 = 0 Then
            Dim left As Double = values.OrderBy(Function(x) x).ElementAtOrDefault(values.Count \ 2 - 1)
            Dim right As Double = values.OrderBy(Function(x) x).ElementAtOrDefault(values.Count \ 2)
            Return (left + right) / 2
        Else
            Return values.OrderBy(Function(x) x).ElementAtOrDefault(values.Count \ 2)
        End If
    End Function
    Public Shared Function 中央値(values As Integer()) As Double
        If values.Count Mod 2 = 0 Then
            Dim left = values.OrderBy(Function(x) x).ElementAtOrDefault(values.Count \ 2 - 1)
            Dim right = values.OrderBy(Function(x) x).ElementAtOrDefault(values.Count \ 2)
            ' Integer sums are divided with /, which gives a Double, so {1,2} returns 1.5 rather
            ' than a truncated 1.
            Return (left + right) / 2
        Else
            Return values.OrderBy(Function(x) x).ElementAtOrDefault(values.Count \ 2)
        End If
    End Function
    ''' <summary>
    ''' Puts the caret at the start with nothing selected before giving the box focus.
    ''' </summary>
    Public Shared Sub テキストボックスをフォーカスする(ByRef テキストボックス As TextBox)
        テキストボックス.SelectionStart = 0
        テキストボックス.SelectionLength = 0
        テキストボックス.Focus()
    End Sub
    ''' <summary>
    ''' Round-trips the object through BinaryFormatter in memory, so every object in the graph must
    ''' be serializable; the stream is rewound before Deserialize because serializing leaves the
    ''' position at the end.
    ''' </summary>
    Public Shared Function DeepClone(Of T)(src As T) As T
        Using ms As New System.IO.MemoryStream()
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            bf.Serialize(ms, src)
            ms.Seek(0, System.IO.SeekOrigin.Begin)
            Return CType(bf.Deserialize(ms), T)
        End Using
    End Function
    ''' <summary>
    ''' BlobsからFileへダウンロードする（非同期）
    ''' </summary>
    ''' <param name="BlobsAndFiles"></param>
    ''' <returns>全てのダウンロードが成功したらTrue</returns>
    ''' <remarks></remarks>
    Public Shared Function DownloadFileFromBlobAsync(BlobsAndFiles As BlobAndFile()) As Boolean
        Dim n0 As Long = Now.Ticks
        Dim ret As Boolean = True
        Dim DownloadFileByWebClientAsyncList As List(Of DownloadFileByWebClientAsync) = New List(Of DownloadFileByWebClientAsync)()
        ' Each download runs in its own modal dialog, one after another; the first dialog not
        ' closed with OK stops the loop and marks the whole batch as failed.
        For Each BlobAndFile As BlobAndFile In BlobsAndFiles
            Dim DownloadFileByWebClientAsync As DownloadFileByWebClientAsync = New DownloadFileByWebClientAsync(BlobAndFile.containerUrl, BlobAndFile.blobName, BlobAndFile.localFolder, BlobAndFile.localFileName)
            DownloadFileByWebClientAsyncList.Add(DownloadFileByWebClientAsync)
            If DownloadFileByWebClientAsync.ShowDialog() <> DialogResult.OK Then
                ret = False
                Exit For
            End If
        Next
        ' Files land in their final paths only when every dialog succeeded; then each temp file is
        ' copied over the target, replacing any existing file. Temp files of every dialog created
        ' are deleted either way.
        For Each DownloadFileByWebClientAsync As DownloadFileByWebClientAsync In DownloadFileByWebClientAsyncList
            If ret Then
                System.IO.File.Copy(DownloadFileByWebClientAsync.localTempFilePath, DownloadFileByWebClientAsync.localFilePath, True)
            End If
            If System.IO.File.Exists(DownloadFileByWebClientAsync.localTempFilePath) Then
                System.IO.File.Delete(DownloadFileByWebClientAsync.localTempFilePath)
            End If
        Next
        Return ret
    End Function
    ''' <summary>
    ''' リストビューの定型ビルドを行う
    ''' </summary>
    ''' <param name="lv"></param>
    ''' <param name="lvItemSorter"></param>
    ''' <param name="columns"></param>
    ''' <remarks></remarks>
    Public Shared Sub ListViewビルドヘルパー(ByRef lv As ListView, ByRef lvItemSorter As ListViewItemComparer, columns As Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode))
        ' Dictionary order decides column order; each comparer mode is appended as its column is
        ' added, so ColumnModes(i) stays aligned with column i. Column Name is set to its header
        ' text.
        For Each column In columns
            column.Key.Name = column.Key.Text
            配列の末尾に値を追加(lvItemSorter.ColumnModes, column.Value)
            lv.Columns.Add(column.Key)
        Next
        lv.ListViewItemSorter = lvItemSorter
    End Sub
    ''' <summary>
    ''' ランクを取得する
    ''' </summary>
    ''' <param name="items"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ランクを取得する(items As Integer()) As Integer()
        '1から始まる連番を返す
        Dim ranks(0 To items.Count - 1) As Integer
        ' A rank is 1 plus the count of strictly larger items, so ties share a rank and the next
        ' rank is skipped: {5,3,5,1} gives {1,3,1,4}.
        Dim i As Integer
        For i = 0 To items.Count - 1 Step 1
            ranks(i) = 1
            Dim j As Integer
            For j = 0 To items.Count - 1 Step 1
                If items(i) < items(j) Then
                    ranks(i) += 1
                End If
            Next
        Next
        Return ranks
    End Function
    Public Shared Function グループボックス選択項目取得(grp As GroupBox) As String
        ' Only direct children of the group are checked; the Name of the first checked radio
        ' button is returned, or "" when none is checked.
        For Each r As Control In grp.Controls
            If TypeOf r Is RadioButton Then
                If CType(r, RadioButton).Checked Then
                    Return r.Name
                End If
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' Checks the first direct-child radio button whose Name matches; an unknown name changes
    ''' nothing.
    ''' </summary>
    Public Shared Sub グループボックス選択項目設定(ByRef grp As GroupBox, name As String)
        For Each r As Control In grp.Controls
            If TypeOf r Is RadioButton Then
                Dim rad = DirectCast(r, RadioButton)
                If rad.Name = name Then
                    rad.Checked = True
                    Exit For
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' 指定された値に近似する値を取得する
    ''' </summary>
    ''' <param name="arr"></param>
    ''' <param name="target"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function 近似値を取得(ByVal arr() As Integer, ByVal target As Integer) As Integer
        ' The caller's array is sorted in place, since the array reference is shared even though
        ' it is passed ByVal.
        Array.Sort(arr)
        Dim index As Integer = 0
        Dim d As Integer = Math.Abs(arr(index) - target)
        For i As Integer = 0 To arr.Count - 1 Step 1
            ' The strict < keeps the earlier sorted element on a tie, so the smaller value wins:
            ' {10,20,30} with target 15 returns 10. An empty array fails at arr(0).
            If Math.Abs(arr(i) - target) < d Then
                index = i
                d = Math.Abs(arr(i) - target)
            End If
        Next
        Return arr(index)
    End Function
    Public Shared Function 列挙体を取得(Of T)(名前 As String) As T
        Return DirectCast([Enum].Parse(GetType(T), 名前), T)
    End Function
    Public Shared Function 列挙体を取得(Of T)(ID As Integer) As T
        ' Linear search over the enum's values by their integer value; when nothing matches, the
        ' default of T is returned, which is the enum's zero value.
        For Each e As T In すべての列挙体を取得(Of T)()
            If 列挙体の値を取得(e) = ID Then
                Return e
            End If
        Next
        Return Nothing
    End Function
    Public Shared Function すべての列挙体を取得(Of T)() As T()
        Return DirectCast([Enum].GetValues(GetType(T)), T())
    End Function
    Public Shared Function すべての列挙体の名前を取得(Of T)() As String()
        Return すべての列挙体を取得(Of T)().Select(Function(x) x.ToString()).ToArray()
    End Function
    Public Shared Function 列挙体の名前を取得(_enum As Object) As String
        Return _enum.ToString()
    End Function
    Public Shared Function 列挙体の値を取得(_enum As Object) As Integer
        ' The enum is passed boxed as Object and converted to Integer, so its numeric value is
        ' returned, not its name.
        Return CType(_enum, Integer)
    End Function
    ''' <summary>
    ''' コンテクストメニューの出現位置の補正
    ''' </summary>
    ''' <param name="context"></param>
    ''' <param name="ctrl"></param>
    ''' <remarks></remarks>
    Public Shared Sub Context表示(context As ContextMenuStrip, ctrl As Control)
        ' Negative Y places the menu's bottom edge at the control's top, so it opens upward.
        context.Show(ctrl, New Point(0, -context.Height))
        ' The menu is shown again with Height read after the first Show, so any height change from
        ' the first display is taken into account.
        context.Show(ctrl, New Point(0, -context.Height))
    End Sub
    ''' <summary>
    ''' 文字列から数字を除去する
    ''' </summary>
    ''' <param name="strSrc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function 文字列から数字を除去(strSrc As String) As String
        ' \d is Unicode-aware in .NET, so full-width digits are removed as well as ASCII ones.
        Dim b = New Regex("[\d]")
        Return b.Replace(strSrc, "")
    End Function
    Public Shared Function 月初取得(日付 As Date) As Date
        ' Builds a year/month/1 text and converts it with CType, so parsing follows the current
        ' culture's date rules; the time part is dropped.
        Return CType(CStr(日付.Year) & "/" & CStr(日付.Month) & "/1", Date)
    End Function
    Public Shared Function 月末取得(日付 As Date) As Date
        ' One month is added, that month's first day is taken, and one day is subtracted. For a
        ' day in a 31-day month, adding a month lands in the next month, whose first day minus one
        ' gives the 31st.
        Return DateAdd(DateInterval.DayOfYear, -1, 月初取得(DateAdd(DateInterval.Month, 1, 日付)))
    End Function
    ''' <summary>
    ''' クリップボードにコピーする
    ''' </summary>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    Public Shared Sub クリップボードにコピー(ByVal text As String)
        '文字列をクリップボードにコピーする
        Clipboard.SetText(text)
    End Sub
    ''' <summary>
    ''' Depth-first, parent before its children, so the array lists each control followed by all of
    ''' its descendants.
    ''' </summary>
    Public Shared Function GetAllControls(ByVal top As Control) As Control()
        Dim buf As ArrayList = New ArrayList
        For Each ctl As Control In top.Controls
            buf.Add(ctl)
            buf.AddRange(GetAllControls(ctl))
        Next
        Return DirectCast(buf.ToArray(GetType(Control)), Control())
    End Function
    Public Shared Function GetResourceString(ResourceName As String, Optional BaseName As String = "IxleTia.LocalizeResourceString") As String
        Dim a As Assembly = Assembly.GetExecutingAssembly()
        Dim rm As Resources.ResourceManager = New Resources.ResourceManager(BaseName, a)
        Dim s As String = rm.GetString(ResourceName)
        ' The = comparison treats Nothing as "", so both a missing and an empty entry in the
        ' current culture fall back to the invariant-culture resource.
        If s = "" Then
            Return rm.GetString(ResourceName, New Globalization.CultureInfo(""))
        Else
            Return s
        End If
    End Function
    Public Shared Function GetResourceObject(Of T)(ResourceName As String, Optional BaseName As String = "IxleTia.LocalizeResourceObject") As T
        Dim a As Assembly = Assembly.GetExecutingAssembly()
        Dim rm As Resources.ResourceManager = New Resources.ResourceManager(BaseName, a)
        Return CType(rm.GetObject(ResourceName), T)
    End Function
    ''' <summary>
    ''' 配列をシャッフルする
    ''' </summary>
    ''' <param name="ary"></param>
    ''' <remarks></remarks>
    Public Shared Sub 配列をシャッフルする(Of T)(ByRef ary As T())
        Dim r As New Random()
        Dim i As Integer = ary.Length
        ' Fisher–Yates shuffle from the end: each position i takes a random element from indexes
        ' 0..i. Arrays of length 0 or 1 are left unchanged.
        While i > 1
            i -= 1
            Dim j As Integer = r.Next(i + 1)
            Dim tmp As T = ary(j)
            ary(j) = ary(i)
            ary(i) = tmp
        End While
    End Sub
    ''' <summary>
    ''' コントロールにあるサブコントロールまで全て取得する
    ''' </summary>
    ''' <param name="top"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function すべてのコントロールを取得(ByVal top As Control) As Control()
        ' Same depth-first walk as GetAllControls, recursing through itself.
        Dim buf As ArrayList = New ArrayList
        For Each ctl As Control In top.Controls
            buf.Add(ctl)
            buf.AddRange(すべてのコントロールを取得(ctl))
        Next
        Return DirectCast(buf.ToArray(GetType(Control)), Control())
    End Function
    Public Shared Function 指定した文字を除去(ByVal 対象文字列 As String, ByVal ParamArray 除去文字列() As String) As String
        Dim strWork As String
        Dim intCnt As Integer
        '作業用変数にコピー
        strWork = 対象文字列
        '除去文字列が見つかるまで繰り返し
        For intCnt = 0 To UBound(除去文字列)
            ' InStr is 1-based, hence the -1. Only one character is removed per match, so for a
            ' multi-character search string just its first character is dropped each time, and the
            ' loop repeats until the string no longer occurs.
            Do While InStr(strWork, 除去文字列(intCnt)) <> 0
                strWork = strWork.Remove(InStr(strWork, 除去文字列(intCnt)) - 1, 1)
            Loop
        Next
        Return strWork
    End Function
    Public Shared Function PC名を取得する() As String
        ' With the fake-PC-name flag on, the name is read from the current user's registry value
        ' FakeClientPCName, falling back to FakePC1.
        If Dalrorio.疑似PC名有効 Then
            '疑似PC名有効時はレジストリから取得する
            Return CStr(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "FakeClientPCName", "FakePC1"))
        Else
            Return My.Computer.Name
        End If
    End Function
    Public Shared Function インターネットに接続されているか() As Boolean
        Dim flag As Integer
        ' The connection flags written to flag are discarded; only the Boolean result is used.
        Return InternetGetConnectedState(flag, 0)
    End Function
    Public Shared Function 文字列をEnumに変換(Of T As Structure)(str As String) As T
        Dim ret As T = Nothing
        ' Enum.TryParse also accepts numeric strings, so a number with no matching member can
        ' still produce a value instead of the exception.
        If [Enum].TryParse(str, ret) Then
            Return ret
        Else
            Throw New Exception("この文字列はEnumに変換できません")
        End If
    End Function
    Public Shared Function MSIGet(MSIPath As String, TableName As String, WhereString As String) As String
        Dim objInstaller As WindowsInstaller.Installer = Nothing
        Dim objDatabase As WindowsInstaller.Database = Nothing
        Dim objView As WindowsInstaller.View = Nothing
        Try
            objInstaller = New WindowsInstaller.Installer
            ' Opened in transact mode, so changes persist only after Commit; reads here make no
            ' changes.
            objDatabase = objInstaller.OpenDatabase(MSIPath, WindowsInstaller.MsiOpenDatabaseMode.msiOpenDatabaseModeTransact)
            Dim strSQL As String
            Dim objRecord As WindowsInstaller.Record
            Dim strRecords As String
            Dim i As Integer
            ' The table name and the WHERE text are pasted into the query as given, so WhereString
            ' must be a complete clause such as "WHERE ..." or empty.
            strSQL = "Select * FROM " & TableName & " " & WhereString
            objView = objDatabase.OpenView(strSQL)
            objView.Execute()
            objRecord = objView.Fetch
            If objRecord Is Nothing Then
                Throw New Exception("レコードが存在しません")
            End If
            strRecords = ""
            ' Record fields are 1-based; only the first fetched row is used, and its fields are
            ' joined with commas.
            For i = 1 To objRecord.FieldCount
                If strRecords <> "" Then strRecords = strRecords & ","
                strRecords = strRecords & objRecord.Item(i)
            Next
            Return strRecords
        Catch ex As Exception
            Throw ex
        Finally
            ' View, database and installer are released in that order whether the query succeeded
            ' or threw, freeing the COM objects and the file handle.
            If Not (objView Is Nothing) Then
                objView.Close()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objView)
            End If
            If Not (objDatabase Is Nothing) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objDatabase)
            End If
            If Not (objInstaller Is Nothing) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objInstaller)
            End If
        End Try
    End Function
    Public Shared Sub MSIDelete(MSIPath As String, TableName As String, WhereString As String)
        Dim objInstaller As WindowsInstaller.Installer = Nothing
        Dim objDatabase As WindowsInstaller.Database = Nothing
        Dim objView As WindowsInstaller.View = Nothing
        Try
            objInstaller = New WindowsInstaller.Installer
            objDatabase = objInstaller.OpenDatabase(MSIPath, WindowsInstaller.MsiOpenDatabaseMode.msiOpenDatabaseModeTransact)
            Dim strSQL As String
            Dim objRecord As WindowsInstaller.Record
            Dim Action As WindowsInstaller.MsiViewModify = WindowsInstaller.MsiViewModify.msiViewModifyDelete
            strSQL = "Select * FROM " & TableName & " " & WhereString
            objView = objDatabase.OpenView(strSQL)
            objView.Execute()
            objRecord = objView.Fetch
            ' Only the first matching row is deleted; with no match, nothing is modified or
            ' committed.
            If Not objRecord Is Nothing Then
                objView.Modify(Action, objRecord)
                ' Without this Commit, the transact-mode deletion would be discarded when the
                ' database is released.
                objDatabase.Commit()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            If Not (objView Is Nothing) Then
                objView.Close()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objView)
            End If
            If Not (objDatabase Is Nothing) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objDatabase)
            End If
            If Not (objInstaller Is Nothing) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objInstaller)
            End If
        End Try
    End Sub
    Public Shared Function GetItemFromDictionary(Of TKey, TValue)(dic As Dictionary(Of TKey, TValue), Key As TKey, DefaultValue As TValue) As TValue
        ' A missing key throws, and that is caught and turned into DefaultValue, as is a stored
        ' Nothing value.
        Try
            Dim v As TValue = dic(Key)
            If v Is Nothing Then
                Return DefaultValue
            Else
                Return v
            End If
        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function
    ''' <summary>
    ''' Add-or-replace: an existing key is overwritten and a new one is added, so duplicate keys
    ''' never throw here.
    ''' </summary>
    Public Shared Sub SetItemToDictionary(Of TKey, TValue)(dic As Dictionary(Of TKey, TValue), Key As TKey, Value As TValue)
        If dic.ContainsKey(Key) Then
            dic(Key) = Value
        Else
            dic.Add(Key, Value)
        End If
    End Sub
    Public Shared Function パスワード生成(桁数 As Integer) As String
        Return GeneratePassword(桁数)
    End Function
    ''' <summary>
    ''' Fifty-six characters; the letters I, O, l, o and the digits 0 and 1 are left out.
    ''' </summary>
    Public Shared ReadOnly パスワードで使用する文字 As String = "ABCDEFGHJKLMNPQRSTUVWXYZabcdefghijkmnpqrstuvwxyz23456789"

    Public Shared Function GeneratePassword(ByVal length As Integer) As String
        Dim sb As New System.Text.StringBuilder(length)
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()

            For i As Integer = 0 To length - 1
                Dim buf(3) As Byte
                ' Four cryptographic random bytes per character are read as a UInt32 and reduced
                ' modulo 56 to pick a character. A length of 0 gives an empty string.
                rng.GetBytes(buf)
                Dim index As Integer = CInt(BitConverter.ToUInt32(buf, 0) Mod CUInt(パスワードで使用する文字.Length))
                Dim c As Char = パスワードで使用する文字(index)
                sb.Append(c)
            Next
        End Using

        Return sb.ToString()
    End Function
    Public Shared Function IListを配列に変換(Of T)(list As IList) As Array
        ' The IList is wrapped rather than copied, and ToArray builds a new array of element type
        ' T; an element that is not a T makes it throw.
        Return ArrayList.Adapter(list).ToArray(GetType(T))
    End Function
End Class
