Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Security.Cryptography
Imports Ionic.Zip


Partial Public Class CommonCode

    Private Shared プログレス As プログレス

    ''' <summary>
    ''' Adds up file lengths recursively through every subfolder. For example, a folder with files
    ''' of 100 and 50 bytes and one subfolder holding a 25-byte file returns 175. An exception from
    ''' GetFiles or GetDirectories on any level ends the whole call.
    ''' </summary>
    Public Shared Function GetDirectorySize(ByVal dirInfo As System.IO.DirectoryInfo) As Long
        Dim retSize As Long = 0

        Dim file As System.IO.FileInfo
        For Each file In dirInfo.GetFiles()
            retSize += file.Length
        Next

        Dim subdir As System.IO.DirectoryInfo
        For Each subdir In dirInfo.GetDirectories()
            retSize += CommonCode.GetDirectorySize(subdir)
        Next

        Return retSize
    End Function

    ''' <summary>
    ''' includeBaseDirectory is False, so entries sit at the archive root rather than under the
    ''' source folder's name. Entry names are encoded as Shift_JIS. CreateFromDirectory throws if
    ''' the target zip file already exists.
    ''' </summary>
    Public Shared Sub zipファイル圧縮するByZipFileクラス(ByVal ソースフォルダ As String, _
                              ByVal zipファイル As String,
                              Optional ByVal オプション As System.IO.Compression.CompressionLevel = IO.Compression.CompressionLevel.Optimal)
        System.IO.Compression.ZipFile.CreateFromDirectory(ソースフォルダ, zipファイル, オプション, False, System.Text.Encoding.GetEncoding("Shift_JIS"))
    End Sub

    ''' <summary>
    ''' Shows a fresh progress window, builds the archive with the DotNetZip library, and lets
    ''' zip_SaveProgress update the window. The Catch rethrows the exception unchanged, and the
    ''' Finally closes the window whether the save succeeds or fails.
    ''' </summary>
    Public Shared Sub Zipファイル圧縮(ByVal SourceFolder As String, _
                               ByVal TargetFile As String)
        Try
            プログレス = New プログレス
            プログレス.Show()
            プログレス.Refresh()

            ' The encoding given to the constructor is used for entry names. An archive made here
            ' should be read back with the Shift_JIS extractor, Zipファイル展開.
            Using zip As ZipFile = New ZipFile(System.Text.Encoding.GetEncoding("shift_jis"))
                AddHandler zip.SaveProgress, AddressOf zip_SaveProgress
                ' DotNetZip's AddDirectory places the folder's contents at the archive root.
                zip.AddDirectory(SourceFolder)
                ' Save raises SaveProgress on this same thread while it writes, so the handler can
                ' touch the form directly.
                zip.Save(TargetFile)
            End Using

        Catch ex As Exception
            Throw
        Finally
            プログレス.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Same flow as Zipファイル圧縮, except entry names are written as UTF-8. It pairs with
    ''' Zipファイル展開ByUTF8.
    ''' </summary>
    Public Shared Sub Zipファイル圧縮ByUTF8(ByVal SourceFolder As String, _
                               ByVal TargetFile As String)
        Try
            プログレス = New プログレス
            プログレス.Show()
            プログレス.Refresh()

            Using zip As ZipFile = New ZipFile(System.Text.Encoding.UTF8)
                AddHandler zip.SaveProgress, AddressOf zip_SaveProgress
                zip.AddDirectory(SourceFolder)
                zip.Save(TargetFile)
            End Using

        Catch ex As Exception
            Throw
        Finally
            プログレス.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only BeforeWriteEntry and EntryBytesRead change the window; the other listed event types do
    ''' nothing. The caption shows a localized label, the archive's file name without its folder, a
    ''' line break, and the entry's path inside the archive.
    ''' </summary>
    Private Shared Sub zip_SaveProgress(sender As Object, e As SaveProgressEventArgs)
        If e.EventType = ZipProgressEventType.Saving_Started Then

        ElseIf e.EventType = ZipProgressEventType.Saving_BeforeWriteEntry Then

            プログレス.msg.Text = GetResourceString("r161122165047743", "IxleTia.LocalizeResourceString") + "：" + New FileInfo(e.ArchiveName).Name + vbCrLf + e.CurrentEntry.FileName
            プログレス.Refresh()
            ' DoEvents lets the window repaint while Save keeps the UI thread busy.
            Application.DoEvents()

        ElseIf e.EventType = ZipProgressEventType.Saving_EntryBytesRead Then

            プログレス.ProgressBar1.Maximum = e.TotalBytesToTransfer
            プログレス.ProgressBar1.Value = e.BytesTransferred
            ' Maximum is assigned before Value so the new value stays within range. Both are reset
            ' for each entry, so the bar shows progress per file, not for the whole archive.
            Application.DoEvents()

        ElseIf e.EventType = ZipProgressEventType.Saving_AfterWriteEntry Then

        ElseIf e.EventType = ZipProgressEventType.Saving_Completed Then

        End If
    End Sub

    ''' <summary>
    ''' Extracts an archive whose names are in Shift_JIS into TargetFolder and silently overwrites
    ''' existing files. Each entry must first pass IsEntryInsideFolder; entries that fail are
    ''' skipped without any error. Setting プログレス非表示 to True runs the extraction with no window and
    ''' no event handler.
    ''' </summary>
    Public Shared Sub Zipファイル展開(ByVal SourceFile As String, _
                                      ByVal TargetFolder As String, _
                                      Optional ByVal プログレス非表示 As Boolean = False)
        Try
            ' A missing archive is a silent no-op, and no window is shown.
            If File.Exists(SourceFile) = False Then Exit Sub
            If Not プログレス非表示 Then
                プログレス = New プログレス
                プログレス.Show()
                プログレス.Refresh()
            End If

            Dim V1 As String = SourceFile
            Dim V2 As String = TargetFolder
            ' The ReadOptions encoding decodes entry names and must match the encoding used when
            ' the archive was written.
            Using zip As ZipFile = ZipFile.Read(V1, New ReadOptions With {.Encoding = System.Text.Encoding.GetEncoding("shift_jis")})

                If Not プログレス非表示 Then
                    ' The handler writes to プログレス, so it is attached only when a window was
                    ' created above.
                    AddHandler zip.ExtractProgress, AddressOf zip_ExtractProgress
                End If
                '既存のファイルは上書き
                For Each entry As ZipEntry In zip.Entries
                    If IsEntryInsideFolder(V2, entry.FileName) Then
                        entry.Extract(V2, ExtractExistingFileAction.OverwriteSilently)
                    End If
                Next
            End Using
            ' On success the window is closed here. The Catch below closes it on failure, so the
            ' Finally is left empty.
            If Not プログレス非表示 Then
                プログレス.Close()
            End If
        Catch ex As Exception
            ' Closes any window before rethrowing. The Nothing check covers a failure before any
            ' window was ever assigned.
            If Not プログレス非表示 AndAlso プログレス IsNot Nothing Then
                プログレス.Close()
            End If
            Throw
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' UTF-8 counterpart of Zipファイル展開, for archives written by Zipファイル圧縮ByUTF8.
    ''' </summary>
    Public Shared Sub Zipファイル展開ByUTF8(ByVal SourceFile As String, _
                                      ByVal TargetFolder As String, _
                                      Optional ByVal プログレス非表示 As Boolean = False)
        Try
            If File.Exists(SourceFile) = False Then Exit Sub
            If Not プログレス非表示 Then
                プログレス = New プログレス
                プログレス.Show()
                プログレス.Refresh()
            End If

            Dim V1 As String = SourceFile
            Dim V2 As String = TargetFolder
            Using zip As ZipFile = ZipFile.Read(V1, New ReadOptions With {.Encoding = System.Text.Encoding.UTF8})

                If Not プログレス非表示 Then
                    AddHandler zip.ExtractProgress, AddressOf zip_ExtractProgress
                End If
                '既存のファイルは上書き
                For Each entry As ZipEntry In zip.Entries
                    ' Same containment test as the Shift_JIS version; rejected entries are skipped
                    ' silently.
                    If IsEntryInsideFolder(V2, entry.FileName) Then
                        entry.Extract(V2, ExtractExistingFileAction.OverwriteSilently)
                    End If
                Next
            End Using
            If Not プログレス非表示 Then
                プログレス.Close()
            End If
        Catch ex As Exception
            If Not プログレス非表示 AndAlso プログレス IsNot Nothing Then
                プログレス.Close()
            End If
            Throw
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Resolves both the folder and the entry to full paths and requires the entry to start with
    ''' the folder. A null or empty folder means the current directory. For example, with folder
    ''' "C:\out", entry "a/b.txt" becomes "C:\out\a\b.txt" and returns True, while "../x.txt"
    ''' becomes "C:\x.txt" and returns False.
    ''' </summary>
    Private Shared Function IsEntryInsideFolder(ByVal folder As String, ByVal entryName As String) As Boolean
        Try
            Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
            ' The trailing separator stops "C:\out" from matching a sibling folder such as
            ' "C:\output\x".
            If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                baseDir &= Path.DirectorySeparatorChar
            End If
            ' Zip entries use forward slashes, so they are converted before combining. If
            ' entryName is rooted, Combine returns it unchanged, and the prefix test then decides
            ' the result.
            Dim fullPath As String = Path.GetFullPath(Path.Combine(baseDir, entryName.Replace("/"c, Path.DirectorySeparatorChar)))
            Return fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Any path error, such as invalid characters, counts as outside the folder, so the
            ' entry is skipped.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Extraction counterpart of zip_SaveProgress. It updates the caption before each entry and the
    ''' bar as each entry's bytes are written.
    ''' </summary>
    Private Shared Sub zip_ExtractProgress(sender As Object, e As ExtractProgressEventArgs)
        If e.EventType = ZipProgressEventType.Extracting_BeforeExtractEntry Then

            プログレス.msg.Text = GetResourceString("r161122165120377", "IxleTia.LocalizeResourceString") + "：" + New FileInfo(e.ArchiveName).Name + vbCrLf + e.CurrentEntry.FileName
            プログレス.Refresh()
            Application.DoEvents()
        ElseIf e.EventType = ZipProgressEventType.Extracting_EntryBytesWritten Then

            プログレス.ProgressBar1.Maximum = e.TotalBytesToTransfer
            プログレス.ProgressBar1.Value = e.BytesTransferred
            ' As in saving, the bar's range is reset for each entry.
            Application.DoEvents()
        ElseIf e.EventType = ZipProgressEventType.Extracting_AfterExtractEntry Then

        End If
    End Sub

    ''' <summary>
    ''' Builds a self-extracting executable with DotNetZip. No progress window is shown. After
    ''' extraction the executable runs ExeFileName as the post-extract command line, and Icon may be
    ''' left as Nothing.
    ''' </summary>
    Public Shared Sub 自己解凍書庫作成圧縮(ByVal SourceFolder As String, ByVal TargetFile As String, _
                    ByVal defaultExtractDir As String, ByVal ExeFileName As String, Optional ByVal Icon As String = Nothing)
        Dim V1 As String = SourceFolder
        Dim V2 As String = TargetFile
        Dim V3 As SelfExtractorFlavor = SelfExtractorFlavor.ConsoleApplication  'たぶん黒い画面にログ出力してくれるの
        Dim V4 As String = defaultExtractDir
        Dim V5 As String = ExeFileName
        Dim V6 As String = Icon

        Using zip = New ZipFile()
            ' File names that cannot be stored in the default encoding are written as UTF-8.
            zip.UseUnicodeAsNecessary = True
            zip.AddDirectory(V1)
            zip.SaveSelfExtractor(V2, New SelfExtractorSaveOptions With {.Flavor = V3, .DefaultExtractDirectory = V4, .PostExtractCommandLine = V5, .IconFile = V6})
        End Using
    End Sub

    ''' <summary>
    ''' CreateDirectory also creates any missing parent folders.
    ''' </summary>
    Public Shared Sub フォルダ存在しなければ作成(ByVal フォルダパス As String)
        If Directory.Exists(フォルダパス) = False Then
            Directory.CreateDirectory(フォルダパス)
        End If
    End Sub

    ''' <summary>
    ''' Recursively copies files first, then subfolders, overwriting existing files and setting
    ''' every copy to Normal attributes. Any exception that escapes is rethrown as an
    ''' ArgumentException carrying only the message. Because each recursion level does this, a
    ''' failure deep in the tree is rewrapped once per level.
    ''' </summary>
    Public Shared Sub フォルダをコピー(ByVal SourceDirectory As String, _
                                    ByVal DestDirectory As String, Optional ByVal エラーが発生しても続行 As Boolean = False)
        Try
            Dim sPath, dPath As String
            sPath = "" : dPath = ""
            If Right(SourceDirectory, 1) _
                <> Path.DirectorySeparatorChar Then _
                sPath = Path.DirectorySeparatorChar
            ' dPath is a separator only when DestDirectory lacks one. For example, "D:\bk" plus
            ' "\" plus "a.txt" gives "D:\bk\a.txt", while "D:\bk\" adds nothing.
            If Right(DestDirectory, 1) _
                <> Path.DirectorySeparatorChar Then _
                dPath = Path.DirectorySeparatorChar

            'コピー先のフォルダがなければ作成する
            If Directory.Exists(DestDirectory) = False Then _
                Directory.CreateDirectory(DestDirectory)

            '属性を設定
            File.SetAttributes(DestDirectory, _
                FileAttributes.Normal)

            'ファイルのコピー
            Dim f As FileInfo
            ' The third argument True lets File.Copy overwrite an existing destination file.
            For Each f In New DirectoryInfo(SourceDirectory).GetFiles()

                ' In continue mode each file's failure is caught on its own, so one bad file does
                ' not stop the rest.
                If エラーが発生しても続行 Then
                    Try
                        File.Copy(f.FullName, DestDirectory & _
                                  dPath & f.Name, True)
                        '読み取り専用とかをなくす（タグの取得とか時刻でエラーになるのを防ぐ）
                        File.SetAttributes(DestDirectory & _
                                  dPath & f.Name, IO.FileAttributes.Normal)
                    Catch ex As Exception
                        ' A system-modal box is shown for every failed file, and the copy waits
                        ' until it is dismissed.
                        MsgBox(ex.Message, MsgBoxStyle.SystemModal)
                    End Try
                Else
                    ' Without continue mode, the first failure goes to the outer Catch and stops
                    ' the whole copy.
                    File.Copy(f.FullName, DestDirectory & _
                              dPath & f.Name, True)
                    '読み取り専用とかをなくす（タグの取得とか時刻でエラーになるのを防ぐ）
                    File.SetAttributes(DestDirectory & _
                              dPath & f.Name, IO.FileAttributes.Normal)
                End If

            Next

            'サブフォルダのコピー
            Dim subdir As DirectoryInfo
            For Each subdir In New _
                DirectoryInfo(SourceDirectory).GetDirectories()

                ' The continue flag is passed down so every subfolder level behaves the same way.
                CommonCode.フォルダをコピー(subdir.FullName, _
                          DestDirectory & _
                          dPath & subdir.Name, エラーが発生しても続行)
            Next
        Catch ex As System.Exception
            Throw New ArgumentException(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the path in a DirectoryInfo and uses the overload below.
    ''' </summary>
    Public Shared Sub フォルダを根こそぎ削除(ByVal folder As String)
        Dim dirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(folder)
        フォルダを根こそぎ削除(dirInfo)
    End Sub
    ''' <summary>
    ''' Clears read-only flags throughout the tree before Delete(True), because the recursive delete
    ''' would otherwise fail on read-only entries. A folder that does not exist is ignored.
    ''' </summary>
    Public Shared Sub フォルダを根こそぎ削除(ByVal dirInfo As System.IO.DirectoryInfo)

        If Not dirInfo.Exists Then
            Return
        End If

        'すべてのファイルとサブフォルダの読み取り専用属性を解除する
        RemoveReadonlyAttribute(dirInfo)

        'ディレクトリを削除する
        dirInfo.Delete(True)
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, replacing the attributes of read-only folders and files.
    ''' </summary>
    Public Shared Sub RemoveReadonlyAttribute(ByVal dirInfo As System.IO.DirectoryInfo)

        'フォルダの読み取り専用属性を解除する
        If (dirInfo.Attributes And IO.FileAttributes.ReadOnly) > 0 Then
            ' Assigning Normal also drops every other flag. For example, a ReadOnly+Hidden folder
            ' ends up Normal, not Hidden.
            dirInfo.Attributes = IO.FileAttributes.Normal
        End If

        'ファイルの読み取り専用属性を解除する
        Dim file As System.IO.FileInfo
        For Each file In dirInfo.GetFiles()
            If (file.Attributes And IO.FileAttributes.ReadOnly) > 0 Then
                file.Attributes = IO.FileAttributes.Normal
            End If
        Next file

        '再帰的に、サブディレクトリの読み取り専用属性を解除する
        Dim subdir As System.IO.DirectoryInfo
        For Each subdir In dirInfo.GetDirectories()
            RemoveReadonlyAttribute(subdir)
        Next subdir
    End Sub

    ''' <summary>
    ''' Encodes the text to bytes with the named encoding, then to Base64. For example, "A" in UTF-8
    ''' gives "QQ==". Decode with the same encoding name to get the original text back.
    ''' </summary>
    Public Shared Function Base64エンコード(str As String, Optional ByVal encStr As String = "UTF-8") As String    'HTMLのタグを正常に読み取らせるために使用
        Dim myEncoding = System.Text.Encoding.GetEncoding(encStr)
        Return System.Convert.ToBase64String(myEncoding.GetBytes(str))
    End Function

    ''' <summary>
    ''' Input that is not valid Base64 raises a FormatException from FromBase64String.
    ''' </summary>
    Public Shared Function Base64デコード(str As String, Optional ByVal encStr As String = "UTF-8") As String    'HTMLのタグを正常に読み取らせるために使用
        Dim myEncoding = System.Text.Encoding.GetEncoding(encStr)
        Return myEncoding.GetString(System.Convert.FromBase64String(str))
    End Function

    ''' <summary>
    ''' Derives the key and IV from the password, encrypts the UTF-8 bytes in a single
    ''' TransformFinalBlock call, and returns Base64. With RijndaelManaged's defaults of CBC mode
    ''' and PKCS7 padding, a 5-byte input pads to 16 bytes and comes out as 24 Base64 characters.
    ''' </summary>
    Public Shared Function EncryptString(ByVal sourceString As String, _
                                         ByVal password As String) As String
        ' RijndaelManagedオブジェクトを作成
        Dim rijndael As System.Security.Cryptography.RijndaelManaged = New System.Security.Cryptography.RijndaelManaged()


        'キー、初期化ベクタ用のバイト配列
        Dim key As Byte() = Nothing
        Dim iv As Byte() = Nothing
        'パスワードから共有キーと初期化ベクタを作成
        GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)
        'RijndaelManagedオブジェクトに共有キーと初期化ベクタをセット
        rijndael.Key = key
        ' The key and IV must be set before CreateEncryptor, which captures them.
        rijndael.IV = iv

        '文字列をバイト型配列に変換する
        Dim strBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(sourceString)

        ' 暗号化（ICryptoTransform）オブジェクトの作成
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateEncryptor()
        'バイト配列を暗号化する
        Dim encBytes As Byte() = encryptor.TransformFinalBlock(strBytes, 0, strBytes.Length)
        'リソースを解放する
        encryptor.Dispose()

        '暗号化されたバイト配列を文字列に変換して返す
        Return System.Convert.ToBase64String(encBytes)
    End Function
    ''' <summary>
    ''' Reverses EncryptString using the same key derivation. A different password or altered input
    ''' normally fails the padding check and throws instead of returning text.
    ''' </summary>
    Public Shared Function DecryptString(ByVal sourceString As String, _
                                         ByVal password As String) As String
        ' RijndaelManagedオブジェクトを作成
        Dim rijndael As System.Security.Cryptography.RijndaelManaged = New System.Security.Cryptography.RijndaelManaged()

        'キー、初期化ベクタ用のバイト配列
        Dim key As Byte() = Nothing
        Dim iv As Byte() = Nothing
        'パスワードから共有キーと初期化ベクタを作成
        GenerateKeyFromPassword(password, rijndael.KeySize, key, rijndael.BlockSize, iv)
        'RijndaelManagedオブジェクトに共有キーと初期化ベクタをセット
        rijndael.Key = key
        rijndael.IV = iv

        '文字列をバイト型配列に戻す
        Dim encBytes As Byte() = System.Convert.FromBase64String(sourceString)

        ' 復号（ICryptoTransform）オブジェクトを作成
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = rijndael.CreateDecryptor()
        'バイト配列を復号
        Dim strBytes As Byte() = decryptor.TransformFinalBlock(encBytes, 0, encBytes.Length)
        'リソースを解放する
        decryptor.Dispose()

        '復号されたバイト配列を文字列に変換して返す
        Return System.Text.Encoding.UTF8.GetString(strBytes)
    End Function
    ''' <summary>
    ''' パスワードから共有キーと初期化ベクタを生成する
    ''' </summary>
    ''' <param name="password">基になるパスワード</param>
    ''' <param name="keySize">共有キーのサイズ（ビット）</param>
    ''' <param name="key">作成された共有キー</param>
    ''' <param name="blockSize">初期化ベクタのサイズ（ビット）</param>
    ''' <param name="iv">作成された初期化ベクタ</param>
    Private Shared Sub GenerateKeyFromPassword(ByVal password As String, ByVal keySize As Integer, ByRef key() As Byte, ByVal blockSize As Integer, ByRef iv() As Byte)
        'パスワードから共有キーと初期化ベクタを作成する
        'saltを決める
        Dim salt As Byte() = System.Text.Encoding.UTF8.GetBytes("saltは必ず8バイト以上")
        'Rfc2898DeriveBytesオブジェクトを作成する
        Dim deriveBytes As System.Security.Cryptography.Rfc2898DeriveBytes = New System.Security.Cryptography.Rfc2898DeriveBytes(password, salt)

        '反復処理回数を指定する デフォルトで1000回なので指定しなくてもよい
        deriveBytes.IterationCount = 1000

        '共有キーと初期化ベクタを生成する
        key = deriveBytes.GetBytes(keySize \ 8)
        ' The key is taken from the derived byte stream first and the IV next, so this order and
        ' the fixed salt string must stay unchanged. Otherwise strings encrypted earlier can no
        ' longer be decrypted. With the default 256-bit key and 128-bit block, this yields 32 key
        ' bytes and 16 IV bytes.
        iv = deriveBytes.GetBytes(blockSize \ 8)
    End Sub

    ''' <summary>
    ''' Hashes the UTF-8 bytes and returns the digest as 32 lowercase hexadecimal characters.
    ''' </summary>
    Public Shared Function MD5暗号化(ByVal 文字列 As String) As String
        Dim calcstr = 文字列
        Dim b As [Byte]() = System.Text.Encoding.UTF8.GetBytes(calcstr)
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim result As Byte() = md5.ComputeHash(b)
        Dim sb As New System.Text.StringBuilder()
        For Each bToo As Byte In result
            ' "x2" pads each byte to two digits, so byte 0x0A becomes "0a".
            sb.Append(bToo.ToString("x2"))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Walks the XML file node by node and writes a text trace of node types, element names,
    ''' attributes and text values. Parse errors are appended to the trace instead of thrown. Other
    ''' exception types still propagate.
    ''' </summary>
    Public Shared Function XML読み込み(ByVal XMLFile As String) As String
        Dim s As New StringWriter()
        Try
            'XmlTextReaderオブジェクトの作成
            Dim reader As XmlTextReader = New XmlTextReader(XMLFile)
            ' With no resolver, external references in the file are not resolved.
            reader.XmlResolver = Nothing

            Try
                'Readメソッドで1つずつ読み込む
                Do While reader.Read()
                    'ノードタイプを出力
                    s.WriteLine("ノードを発見: {0}", reader.NodeType.ToString())
                    Select Case reader.NodeType

                        Case XmlNodeType.Element
                            s.WriteLine("reader.Name={0}", reader.Name)
                            '属性がある場合は表示する
                            If reader.MoveToFirstAttribute() Then
                                ' The reader is left on an attribute, and the next Read continues
                                ' with the following node.
                                Do
                                    s.WriteLine("属性を発見 {0}={1}", reader.Name, _
                                                     reader.Value)
                                Loop While reader.MoveToNextAttribute()
                            End If

                        Case XmlNodeType.Text
                            s.WriteLine("reader.Value={0}", reader.Value)

                        ' End tags are listed by name as well, so nesting can be followed in the
                        ' trace.
                        Case XmlNodeType.EndElement
                            s.WriteLine("reader.Name={0}", reader.Name)
                    End Select

                Loop
            Catch e As XmlException
                s.WriteLine(e.ToString())
            Finally
                'Closeメソッドで閉じる
                reader.Close()
            End Try
        Finally
            s.Close()
        End Try
        ' StringWriter.ToString still returns the written text after Close.
        Return s.ToString
    End Function
    ''' <summary>
    ''' Queries Win32_BIOS through the WMI scripting COM objects on the local machine. Properties
    ''' are read late-bound. If several objects come back, only the last one's text is kept; if none
    ''' do, the result is an empty string.
    ''' </summary>
    Public Shared Function BIOSの情報を取得する() As String
        Dim lo As New WbemScripting.SWbemLocator()
        Dim sv As WbemScripting.SWbemServices = _
            lo.ConnectServer(".", "", "", "", "", "", 0, Nothing)

        'クエリを実行します
        Dim objs As WbemScripting.SWbemObjectSet = _
            sv.ExecQuery("Select * From Win32_BIOS", "WQL", _
                         WbemScripting.WbemFlagEnum.wbemFlagReturnImmediately, Nothing)

        'データが得られた場合、表示します
        Dim obj As WbemScripting.SWbemObject
        Dim message As String = ""
        For Each obj In objs
            message = "BIOSの種類：" & obj.Description & vbCrLf _
                        & "BIOSの製造元：" & obj.Manufacturer & vbCrLf _
                        & "BIOSのシリアルナンバー：" & obj.SerialNumber & vbCrLf _
                        & "BIOSのバージョン：" & obj.SMBIOSBIOSVersion

        Next

        ' Releases the COM object references before returning.
        objs = Nothing
        obj = Nothing
        lo = Nothing
        sv = Nothing
        Return message

    End Function

    ''' <summary>
    ''' Returns the sentinel "NotFound" for no match or a missing file, and "Multiple" when more
    ''' than one element matches. Otherwise it returns the single element's InnerText when Name is
    ''' empty, or the named attribute. GetAttribute returns an empty string when that attribute is
    ''' absent.
    ''' </summary>
    Public Shared Function GetXmlAttributeValueByXPath(ByVal XmlFile As String, _
                                                       ByVal XPath As String, ByVal Name As String) As String
        Dim Elem As XmlElement() = GetXmlElementsByXPath(XmlFile, XPath)
        '取得したいプロパティを参考に対応して取得
        If Elem Is Nothing OrElse Elem.Count = 0 Then
            Return "NotFound"
        Else
            If Elem.Count > 1 Then
                Return "Multiple"
            Else
                If Name = "" Then
                    Return Elem(0).InnerText
                Else
                    Return Elem(0).GetAttribute(Name)
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' System.Xml.XmlElementオブジェクトの配列を返す
    ''' </summary>
    Public Shared Function GetXmlElementsByXPath(ByVal XmlFile As String, ByVal XPath As String) As XmlElement()
        ' A missing file returns Nothing, which the caller above treats as NotFound.
        If System.IO.File.Exists(XmlFile) = False Then Return Nothing
        Dim doc As New XmlDocument
        doc.XmlResolver = Nothing
        doc.Load(XmlFile)

        Dim elem As XmlElement = doc.DocumentElement
        Dim ns As New XmlNamespaceManager(doc.NameTable)
        'xml ns
        Dim Prefixes As String() = GetPrefixFromXPath(XPath)
        For Each Prefix As String In Prefixes
            ' Each prefix's namespace URI is read from an xmlns declaration on the root element
            ' only.
            ns.AddNamespace(Prefix, elem.GetAttribute("xmlns:" & Prefix))
        Next
        Dim xel As XmlNodeList = doc.SelectNodes(XPath, ns)

        ' Starting from an empty array means no matches yield zero elements rather than Nothing.
        Dim ReturnValue As XmlElement() = New XmlElement() {}
        For Each obj As Object In xel
            配列の末尾に値を追加(Of XmlElement)(ReturnValue, obj)
        Next
        Return ReturnValue
    End Function

    '''<summary>
    ''' XPathに登場するプレフィックスを取得する。
    ''' 重複は省かれる
    ''' </summary>
    ''' <param name="XPath"></param>
    ''' <returns>プレフィックス配列</returns>
    ''' <remarks></remarks>
    Private Shared Function GetPrefixFromXPath(ByVal XPath As String) As String()
        Dim Prefixes As New List(Of String)
        ' Splitting on "/" gives empty pieces for leading slashes or "//", which are skipped. For
        ' example, "/a:root/a:item" gives ["a"], while "/root/item" gives ["root", "item"], since
        ' a step without a colon is kept whole.
        Dim Hierarchies As String() = XPath.Split("/"c)
        For Each Hierarchy As String In Hierarchies
            If Hierarchy <> "" Then
                Dim Prefix As String = Hierarchy.Split(":"c)(0)
                If Prefixes.Contains(Prefix) = False Then
                    Prefixes.Add(Prefix)
                End If
            End If
        Next
        Return Prefixes.ToArray
    End Function

End Class
