Option Explicit On

Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.Text
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Threading
Imports System.Windows.Forms
Imports System.Net.Sockets

Partial Public Class CommonCode

    ''' <summary>
    ''' Gathers shared routines of CommonCode for launching external tools, building IExpress SED
    ''' text, small string, path, argument and random utilities, waiting, text file input and
    ''' output, and several serialization round trips. The signing routine and the two packaging
    ''' tools start a process, block until it exits, and report problems through a returned string,
    ''' an exception or a message box. The archiver path chosen once is stored in the registry and
    ''' reused on later calls. Serialization comes in matching pairs: binary written on a background
    ''' thread, XML typed as Object or as a generic type, and DataContract written to a file or to a
    ''' UTF-8 string. Most routines open, use and close their own file or stream within one call.
    ''' </summary>
    Private Shared signtool As Object

#Region "デジタル署名"

    Public Shared Function デジタル署名_old(ByVal file As String, Optional ByVal WaitingTime As Integer = 5, Optional ByVal RetryCount As Integer = 2) As String

        ' The kind is fixed here, so the Select below always takes the branch for this value and
        ' the other two Case branches never run.
        Dim DigitalSignature As CommonCode.デジタル署名区分 = デジタル署名区分.Comodo_BeforeNet4

        ' The form is closed in the Finally block, so it disappears whether signing succeeds,
        ' fails, returns early or throws.
        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        Try
            ' The Catch below turns this exception into the returned message, so the caller sees
            ' text rather than an exception.
            If System.IO.File.Exists(file) = False Then
                Throw New System.ArgumentException("ファイルがありません")
            End If

            Dim pfx As String = ""
            Dim pfxPassword As String = ""
            Dim timeCounterServer As String = ""

            Select Case DigitalSignature
                Case デジタル署名区分.GrobalSign
                    pfx = "C:\Users\user\Documents\Contents\その他\コードサイニング・SSL\111226\OS201112261334.pfx"
                    pfxPassword = "<PFX_PASSWORD>"
                    timeCounterServer = "http://timestamp.globalsign.com/scripts/timstamp.dll"
                Case デジタル署名区分.Comodo_BeforeNet4
                    pfx = "C:\Users\user\Documents\Contents\その他\コードサイニング・SSL\コードサイニング\220111.comodo\comodo220111.pfx"
                    pfxPassword = "<PFX_PASSWORD>"
                    timeCounterServer = "http://timestamp.comodoca.com/authenticode"
                Case デジタル署名区分.Comodo_AfterNet4
                    pfx = "C:\Users\user\Documents\Contents\その他\コードサイニング・SSL\コードサイニング\220111.comodo\comodo220111.pfx"
                    pfxPassword = "<PFX_PASSWORD>"
                    timeCounterServer = "http://timestamp.comodoca.com/rfc3161"
            End Select

            ' Returning here still runs the Finally block, which closes the waiting form.
            If System.IO.File.Exists(pfx) = False Then
                Return System.IO.Path.GetFileName(file) & "にデジタル署名中にエラーが発生しました。pfxファイルが見つかりません。"
            End If

            'MicrosoftディレクトリにsigntoolをFolderType.Referencesにコピーする
            'http://www.microsoft.com/ja-jp/download/details.aspx?id=8279
            Dim signtool As String = Dalrorio.GetPath(DalrorioPath.References, "") & "\signtool.exe"

            ' Every token is wrapped in double quotes so that paths with spaces stay single
            ' arguments, and the target file comes last, after the timestamp option.
            Dim CmdArgs As String = """sign"" ""/a"" ""/f"" """ & pfx & """ ""/p"" """ & pfxPassword & """ ""/t"" """ & timeCounterServer & """ """ & file & """"

            'Get the Output from SignTool
            Dim str As String = ""
            ' The initial value is returned only when the retry loop never runs, for example when
            ' RetryCount is -1, which makes StatusLimit 0.
            Dim msg As String = "Start"
            Dim proc As New System.Diagnostics.Process()
            proc.StartInfo.RedirectStandardInput = False
            ' Output is redirected so the result text can be checked, and it is read to the end
            ' before WaitForExit so the child process cannot block on a full pipe.
            proc.StartInfo.RedirectStandardOutput = True
            proc.StartInfo.UseShellExecute = False
            proc.StartInfo.CreateNoWindow = True 'MsgBoxと同じ用にするなら
            proc.StartInfo.FileName = signtool
            proc.StartInfo.Arguments = CmdArgs

            ' With the defaults, RetryCount 2 gives three attempts, and each attempt is preceded
            ' by its own countdown.
            Dim StatusLimit As Integer = RetryCount + 1
            For i = 1 To StatusLimit
                ' With WaitingTime 5, ii runs from 4 down to 0 and shows 5, 4, 3, 2, 1, one second
                ' apart; with WaitingTime 0, PreStamp is -1 and no wait happens.
                Dim PreStamp As Integer = WaitingTime - 1
                For ii As Integer = PreStamp To 0 Step -1
                    w.msg.Text = "デジタル署名をしています：待機中" & CStr(ii + 1) & vbNewLine & New IO.FileInfo(file).Name
                    w.Show()
                    w.Refresh()
                    System.Threading.Thread.Sleep(1000)
                Next
                w.msg.Text = "デジタル署名をしています：" & vbNewLine & New IO.FileInfo(file).Name
                w.Show()
                w.Refresh()
                ' The same Process object is started again on each attempt with unchanged
                ' StartInfo.
                proc.Start()
                str = proc.StandardOutput.ReadToEnd()
                proc.WaitForExit()
                ' Success is judged only by this phrase in the output. On failure, msg is rebuilt
                ' from scratch, so only the last attempt's output is returned; on success msg
                ' becomes empty, which tells the caller that signing worked.
                If InStr(str, "Successfully signed and timestamped") = 0 Then
                    msg = "-------------------------------------------------------------------------" & vbNewLine
                    msg &= "デジタル署名日時：" & Format(Now, "yyyy/M/d H:mm:ss") & vbNewLine
                    msg &= "ファイル：" & file & vbNewLine
                    msg &= str
                Else
                    msg = ""
                    Exit For
                End If
            Next

            Return msg

        Catch ex As Exception
            ' This covers any exception from the steps above, for example when the signing tool
            ' cannot be started.
            Return System.IO.Path.GetFileName(file) & "にデジタル署名中にエラーが発生しました。もう一度デジタル署名を行ってください。" & vbNewLine & ex.Message
        Finally
            w.Close()
        End Try

    End Function

    ''' <summary>
    ''' Opens the interactive signing wizard for one file from a fixed SDK path and blocks until it
    ''' closes. Nothing checks or catches here, so a failure to start reaches the caller as an
    ''' exception.
    ''' </summary>
    Public Shared Sub サインツールウィザード(ByVal File As String)

        Dim signtool As String = "C:\Program Files\Microsoft Platform SDK\Bin\signtool.exe"

        Dim proc As New System.Diagnostics.Process()
        proc.StartInfo.FileName = signtool
        proc.StartInfo.Arguments = """signwizard"" """ & File & """"
        proc.Start()
        proc.WaitForExit()

    End Sub

#End Region
#Region "圧縮ファイル作成"

    Public Shared Sub 圧縮ツールウィザード(ByVal File As String)

        ' An empty default means no path has been saved yet.
        Dim ExFreezeExe As String = CStr(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "圧縮ツール", ""))

        ' A saved path is reused only when it is non-empty, exists and ends in the exact file name
        ' ExFreeze.exe; otherwise the user is asked again.
        If ExFreezeExe = "" OrElse System.IO.File.Exists(ExFreezeExe) = False OrElse New IO.FileInfo(ExFreezeExe).Name <> "ExFreeze.exe" Then

            Dim ofd As New OpenFileDialog
            ofd.Title = "圧縮ツールを指定してください。"
            ofd.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ofd.Multiselect = False
            ofd.Filter = "ExFreeze.exe|ExFreeze.exe"
            ofd.FilterIndex = 0

            ' The chosen path is saved so the next call skips this dialog, and cancelling returns
            ' without running anything.
            If ofd.ShowDialog = DialogResult.OK Then
                ExFreezeExe = ofd.FileName
                Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "圧縮ツール", ofd.FileName)
            Else
                Exit Sub
            End If

        End If

        Dim proc As New System.Diagnostics.Process()
        proc.StartInfo.FileName = ExFreezeExe
        ' The target is quoted so a path with spaces reaches the tool as one argument, and the
        ' call blocks until the tool exits.
        proc.StartInfo.Arguments = """" & File & """"
        proc.Start()
        proc.WaitForExit()

    End Sub

    Public Shared Sub IExpressツールを実行(ByVal file As String, ByVal 管理者として実行 As Boolean)

        ' The tool is looked up only at this fixed path, and its absence is reported before the
        ' waiting form is shown.
        Dim iExpress As String = "C:\Windows\SysWOW64\iexpress.exe"
        If Not System.IO.File.Exists(iExpress) Then
            Throw New System.Exception("IExpressが見つかりません")
        End If

        Dim w As New WaitingForm
        w.DalrorioSettings無効 = True
        w.msg.Text = "圧縮しています"
        w.Show()
        w.Refresh()
        ' Lets the form paint before WaitForExit blocks the UI thread.
        Application.DoEvents()

        Dim info As New ProcessStartInfo()
        info.FileName = iExpress
        ' Shell execution is needed for the Verb to take effect, so "runas" works only with this
        ' set to True.
        info.UseShellExecute = True
        If 管理者として実行 Then
            info.Verb = "runas"
        End If
        ' /N asks IExpress to build a package from the given SED file, such as text produced by
        ' IExpressツール_SEDファイル作成 and saved to disk.
        info.Arguments = "/N """ & file & """"
        Try
            Dim p As Process = Process.Start(info)
            p.WaitForExit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            w.Close()
        End Try

    End Sub

    Partial Public Class SEDファイル構成
        ''' <summary>
        ''' Declared without As, this property holds an Object, which is joined into the SED text
        ''' with &amp;.
        ''' </summary>
        Public Property TargetName
        Public Property FriendlyName As String

    End Class

    ''' <summary>
    ''' Returns the SED text as a string without writing it. The [Strings] section supplies the
    ''' values for the %name% placeholders used in [Options], and each file appears twice, once as a
    ''' FILEn string and once as a %FILEn% key under [SourceFiles0].
    ''' </summary>
    Public Shared Function IExpressツール_SEDファイル作成(ByVal SED As SEDファイル構成) As String

        Dim stbSED As String = "[Version]" & vbNewLine &
                               "Class=IEXPRESS" & vbNewLine &
                               "SEDVersion = 3" & vbNewLine &
                               "[Options]" & vbNewLine &
                               "PackagePurpose=InstallApp" & vbNewLine &
                               "ShowInstallProgramWindow=0" & vbNewLine &
                               "HideExtractAnimation=0" & vbNewLine &
                               "UseLongFileName=1" & vbNewLine &
                               "InsideCompressed=0" & vbNewLine &
                               "CAB_FixedSize=0" & vbNewLine &
                               "CAB_ResvCodeSigning=0" & vbNewLine &
                               "RebootMode=N" & vbNewLine &
                               "InstallPrompt=%InstallPrompt%" & vbNewLine &
                               "DisplayLicense=%DisplayLicense%" & vbNewLine &
                               "FinishMessage=%FinishMessage%" & vbNewLine &
                               "TargetName=%TargetName%" & vbNewLine &
                               "FriendlyName=%FriendlyName%" & vbNewLine &
                               "AppLaunched=%AppLaunched%" & vbNewLine &
                               "PostInstallCmd=%PostInstallCmd%" & vbNewLine &
                               "AdminQuietInstCmd=%AdminQuietInstCmd%" & vbNewLine &
                               "UserQuietInstCmd=%UserQuietInstCmd%" & vbNewLine &
                               "SourceFiles=SourceFiles" & vbNewLine &
                               "[Strings]" & vbNewLine &
                               "InstallPrompt=" & vbNewLine &
                               "DisplayLicense=" & vbNewLine &
                               "FinishMessage=" & vbNewLine &
                               "TargetName=" & SED.TargetName & vbNewLine &
                               "FriendlyName=" & SED.FriendlyName & vbNewLine &
                               "AppLaunched=" & SED.AppLaunched & vbNewLine &
                               "PostInstallCmd=<None>" & vbNewLine &
                               "AdminQuietInstCmd=" & vbNewLine &
                               "UserQuietInstCmd=" & vbNewLine

        ' Both loops must walk the same array so that the indexes match: two files give FILE0 and
        ' FILE1 here and %FILE0%= and %FILE1%= below. An empty array adds no entries.
        For i As Integer = 0 To SED.FILE.Length - 1
            stbSED &= "FILE" & CStr(i) & "=""" & SED.FILE(i) & """" & vbNewLine
        Next

        ' All files are listed under the single source folder SourceFiles0.
        stbSED &= "[SourceFiles]" & vbNewLine &
                  "SourceFiles0=" & SED.SourceFiles & vbNewLine &
                  "[SourceFiles0]" & vbNewLine
        For i As Integer = 0 To SED.FILE.Length - 1
            stbSED &= "%FILE" & CStr(i) & "%=" & vbNewLine
        Next

        Return stbSED

    End Function

#End Region
#Region "CompareObject"

    ''' <summary>
    ''' Arrays of different lengths are unequal, and two empty arrays (both UBound -1) are equal.
    ''' Elements are compared with late-bound &lt;&gt;, so equality follows VB's value comparison
    ''' for their runtime types, and the loop stops at the first mismatch.
    ''' </summary>
    Public Shared Function CompareObject(ByVal obj1() As Object, ByVal obj2() As Object) As Boolean

        Dim index As Integer
        If UBound(obj1) <> UBound(obj2) Then
            Return False
        End If

        For index = 0 To UBound(obj1)
            If obj1(index) <> obj2(index) Then
                Return False
            End If
        Next
        Return True

    End Function

#End Region
#Region "mailto"

    ''' <summary>
    ''' MAILTOを起動します
    ''' </summary>
    Public Shared Sub Mailto(ByVal Subject As String, ByVal Body As String, Optional ByVal SendTo As String = "")

        ' The mailto URI goes to the shell, which opens the default mail client; an empty SendTo
        ' leaves the recipient blank.
        System.Diagnostics.Process.Start("mailto:" & SendTo & "?subject=" & Subject & "&body=" & Body)

    End Sub

#End Region
#Region "プログラムを実行"

    ''' <summary>
    ''' プログラムの実行が完了するまで本プログラムを待機状態にします。
    ''' </summary>
    ''' <param name="Path">実行するプログラムのフルパス</param>
    ''' <param name="CmdArgs">コマンドライン引数</param>
    ''' <remarks></remarks>
    Public Shared Sub プログラムを実行(ByVal Path As String, Optional ByVal CmdArgs As String = "", Optional ByVal IsWaitForExit As Boolean = True)

        Dim proc As New System.Diagnostics.Process()
        proc.StartInfo.FileName = Path.Replace("\"c, IO.Path.DirectorySeparatorChar) ' under Mono the started program finds the DLLs beside it
        ' An empty string leaves Arguments unset, so the program starts with no arguments.
        If CmdArgs <> "" Then
            proc.StartInfo.Arguments = CmdArgs
        End If
        proc.Start()
        ' When IsWaitForExit is False, the call returns as soon as the process has started.
        If IsWaitForExit Then proc.WaitForExit()

    End Sub

#End Region
#Region "不要な文字列をすべて削除する"

    ''' <summary>
    ''' Removals run in array order on the running result, so order can matter: for "abc",
    ''' {"b","ac"} gives "" because "ac" is formed only after "b" goes, while {"ac","b"} gives "ac".
    ''' </summary>
    Public Shared Function 不要な文字列をすべて削除する(ByVal 対象文字列 As String, ByVal 不要な文字配列() As String) As String

        Dim result As String = 対象文字列
        For Each 文字列 As String In 不要な文字配列
            result = 不要な文字列をすべて削除する(result, 文字列)
        Next
        Return result

    End Function

#End Region
#Region "指定した階層上のパス"

    ''' <summary>
    ''' Each pass strips one trailing segment, so "C:\a\b\c.txt" with 2 gives "C:\a\b" and then
    ''' "C:\a". A level of 0 or less returns the input unchanged, and climbing past the root yields
    ''' Nothing.
    ''' </summary>
    Public Shared Function 指定した階層上のパス(ByVal FileOrFolderPath As String, ByVal 階層 As Integer) As String

        Dim Path As String = FileOrFolderPath
        For i As Integer = 0 To 階層 - 1
            Path = System.IO.Path.GetDirectoryName(Path)
        Next
        Return Path

    End Function

#End Region
#Region "判定文字列"

    ''' <summary>
    ''' Only elements whose 判定要素 is False contribute, joined by line breaks with none before the
    ''' first. Elements False "A", True "B" and False "C" give "A", a line break, then "C"; no
    ''' elements give "".
    ''' </summary>
    Public Shared Function Get判定文字列(ByVal ParamArray 判定文字列要素() As 判定文字列要素) As String

        Dim str As String = ""
        For Each item As 判定文字列要素 In 判定文字列要素
            If item.判定要素 = False Then
                If str <> "" Then
                    str &= vbNewLine
                End If
                str &= item.文字列
            End If
        Next

        Return str

    End Function

#End Region
#Region "引数解析"

    ''' <summary>
    ''' Splits comma-separated arguments and pads missing trailing ones with defaults taken from the
    ''' pattern. For Argments "5" and pattern "x, Optional y = 10, Optional z=abc", the list is "5",
    ''' then ub2 is 0 and index is 2, and "10" and "abc" are added.
    ''' </summary>
    Public Shared Function GetArgments(ByVal Argments As String, ByVal ArgmentsPattern As String) As ArrayList

        Dim list As New ArrayList

        Dim ArgmentsSplitData() As String
        Dim index, count, ub2 As Integer
        If Argments IsNot Nothing AndAlso Argments <> "" Then

            ' A literal comma inside an argument is written as カンマ, because a raw comma would
            ' split it.
            ArgmentsSplitData = Argments.Split(CChar(","))
            ub2 = UBound(ArgmentsSplitData)
            For count = 0 To ub2
                If ArgmentsSplitData(count).Contains("カンマ") Then
                    list.Add(ArgmentsSplitData(count).Replace("カンマ", ","))
                Else
                    list.Add(ArgmentsSplitData(count))
                End If
            Next

        Else
            ' With no arguments, ub2 is -1, so the defaults start at pattern entry 0.
            ub2 = -1
        End If

        Dim ArgArgmentsPatternSplitData() As String
        Dim index2 As Integer
        ArgArgmentsPatternSplitData = ArgmentsPattern.Split(CChar(","))
        index = UBound(ArgArgmentsPatternSplitData)
        ' Equal upper bounds mean every pattern entry was supplied, so no defaults are needed.
        If index = ub2 Then
            Return list
        End If

        ' After the loop, count equals ub2 + 1 (also 0 when nothing was supplied), so only the
        ' first missing entry is checked for the word Optional, case-insensitively.
        If InStr(UCase(ArgArgmentsPatternSplitData(count)), UCase("Optional")) Then
            'Optional
            For count = ub2 + 1 To index
                index2 = InStr(ArgArgmentsPatternSplitData(count), "=")
                ' Keeps the trimmed text after the first "=", and the whole entry when it has no
                ' "=".
                list.Add(Trim(Right(ArgArgmentsPatternSplitData(count), Len(ArgArgmentsPatternSplitData(count)) - index2)))
            Next
            Return list
        Else
            Throw New ArgumentException("Argmentを取得できません")
        End If

    End Function

#End Region
#Region "乱数"

    Public Shared Function 乱整数(ByVal lowerbound As Integer, ByVal upperbound As Integer) As Integer
        'lowerboundからupperboundまでの整数を返す
        Randomize()
        ' Rnd is in [0,1), so for 1 and 6 the expression 6*Rnd+1 lies in [1,7) and Int floors it
        ' to 1 through 6, both bounds included.
        Return CInt(Int((upperbound - lowerbound + 1) * Rnd() + lowerbound))

    End Function

#End Region
#Region "サウンド再生"

    Public Shared Sub サウンド再生(ByVal ファイル As String)

        ' Background mode returns at once while the sound keeps playing.
        My.Computer.Audio.Play(ファイル, AudioPlayMode.Background)

    End Sub

#End Region
#Region "タイマ"

    Public Shared Sub スレッドタイマー待機(ByVal 開始秒 As Double)

        ' Blocks the calling thread until the Timer built from 開始秒 signals its timerevent handle.
        Dim t As New Timer(開始秒)
        t.timerevent.WaitOne()

    End Sub

    Public Shared Sub 一定時間待機する(ByVal 秒 As Single)

        ' Timer() counts seconds since midnight, and elapsed time is measured against this
        ' starting reading.
        Dim StartTime As Single = CSng(Microsoft.VisualBasic.DateAndTime.Timer())
        Do
            Dim EndTime As Double = DateAndTime.Timer() - StartTime
            ' The wait ends only once strictly more than 秒 seconds have passed, so with 2 the loop
            ' keeps pumping messages until just over two seconds.
            If EndTime > 秒 Then
                Exit Do
            End If
            ' Lets the form just shown paint while it waits (under Mono a window is mapped and painted only from the message loop).
            System.Windows.Forms.Application.DoEvents()
        Loop
        Exit Sub
    End Sub

#End Region
#Region "不要な文字列をすべて削除する"

    Public Shared Function 不要な文字列をすべて削除する(ByVal 対象文字列 As String, ByVal 不要な文字列 As String) As String

        Dim result As String = 対象文字列
        Do
            ' InStr is 1-based while Remove is 0-based, hence the -1. Searching again from the
            ' start also removes occurrences that a removal creates: "aabb" without "ab" becomes
            ' "ab" and then "".
            Dim Location As Integer = InStr(result, 不要な文字列)
            If Location = 0 Then Exit Do
            result = result.Remove(Location - 1, 不要な文字列.Length)
        Loop

        Return result
    End Function

#End Region
#Region "テキストファイル"

    ''' <summary>
    ''' Output mode creates or overwrites the file, and PrintLine ends each element with a line
    ''' break. An empty array leaves the file empty.
    ''' </summary>
    Public Shared Sub テキストファイルに書き込み(ByVal 文字列() As String, ByVal フルパス As String)

        'ファイル番号の取得
        Dim FileNumber As Integer = FreeFile()
        'ファイルに文字列を書き込む

        FileOpen(FileNumber, フルパス, OpenMode.Output)
        Dim i As Integer
        For i = 0 To UBound(文字列)
            PrintLine(FileNumber, 文字列(i))
        Next
        FileClose(FileNumber)

    End Sub

    Public Shared Sub テキストファイルに書き込み_エンコードを指定する(ByVal 文字列 As String, ByVal フルパス As String, Optional ByVal エンコード As String = "utf-8")

        ' False overwrites instead of appending. The encoding is looked up by name, and with
        ' "utf-8" the writer emits a byte order mark, unlike XMLシリアル化(Of T) below.
        Dim sw As StreamWriter = New StreamWriter(フルパス, False, System.Text.Encoding.GetEncoding(エンコード))
        sw.Write(文字列)
        'StreamWriterを閉じます。これはとても重要です。。 
        sw.Close()
    End Sub

    ''' <summary>
    ''' Overwrites the file with the single string plus a trailing line break.
    ''' </summary>
    Public Shared Sub テキストファイルに書き込み(ByVal 文字列 As String, ByVal フルパス As String)

        'ファイル番号の取得
        Dim FileNumber As Integer = FreeFile()
        'ファイルに文字列を書き込む
        FileOpen(FileNumber, フルパス, OpenMode.Output)
        PrintLine(FileNumber, 文字列)
        FileClose(FileNumber)

    End Sub

    ''' <summary>
    ''' LineInput drops line ends, so lines "a" and "b" come back as "ab", or as "a", line break,
    ''' "b", line break when 改行する is True.
    ''' </summary>
    Public Shared Function テキストファイルを読み込み(ByVal フルパス As String, Optional ByVal 改行する As Boolean = False) As String

        Dim result As String = ""
        Dim FileNumber As Integer = FreeFile()
        FileOpen(FileNumber, フルパス, OpenMode.Input)
        Do Until EOF(FileNumber)
            If 改行する Then
                result &= LineInput(FileNumber) & vbNewLine
            Else
                result &= LineInput(FileNumber)
            End If
        Loop

        FileClose(FileNumber)

        Return result

    End Function

    Public Shared Function テキストファイルを読み込み_エンコードを指定する(ByVal フルパス As String, Optional ByVal エンコード As String = "utf-8") As String

        ' This reader still detects a byte order mark, which overrides the named encoding.
        Dim sr As StreamReader = New StreamReader(フルパス, System.Text.Encoding.GetEncoding(エンコード))
        Dim result As String = sr.ReadToEnd()
        sr.Close()
        Return result

    End Function

#End Region
#Region "シリアル化・非シリアル化 双方向"

#Region "シリアル化"

    ''' <summary>
    ''' Serialization runs on a new thread, so the call returns before the file is written and an
    ''' immediate read of the same path may not see the finished data.
    ''' </summary>
    Public Shared Sub シリアル化(ByVal オブジェクト As Object, ByVal パス As String)

        Dim obj As New シリアル化_Thread(オブジェクト, パス)
        Dim t As New Thread(AddressOf obj.ThreadProc)
        t.Start()

    End Sub

#End Region
#Region "非シリアル化"

    Public Shared Function 非シリアル化(ByVal パス As String) As Object

        Dim obj As Object = Nothing
        ' A missing file is an error here, whereas XML非シリアル化 returns Nothing for it.
        If Dir(パス) = "" Then
            Throw New ArgumentException("データが存在しません")
        End If

        Dim fs As New FileStream(パス, FileMode.Open)
        Try
            Dim serialize As New BinaryFormatter()
            obj = serialize.Deserialize(fs)
            Return obj
        Catch ex As SerializationException
        Finally
            fs.Close()
        End Try
        ' Reached only when Deserialize throws SerializationException; other exceptions still
        ' reach the caller after the stream is closed.
        Return Nothing

    End Function

#End Region

#End Region
#Region "シリアル化・非シリアル化 XML"

#Region "シリアル化"

    Public Shared Sub XMLシリアル化(ByVal オブジェクト As Object, ByVal パス As String)

        ' All the work is delegated to XMLシリアル化クラス, which receives the object and path.
        Dim シリアル化クラス As New XMLシリアル化クラス(オブジェクト, パス)
        シリアル化クラス.シリアル化()

    End Sub

#End Region
#Region "非シリアル化"

    Public Shared Function XML非シリアル化(ByVal パス As String) As Object

        Dim result As Object
        ' A missing file gives Nothing and skips opening the stream.
        If Dir(パス) = "" Then
            result = Nothing
            GoTo EndRoutine
        End If

        ' Serializes as type Object. InvalidOperationException, which XmlSerializer throws when
        ' the document cannot be read as that type, is turned into Nothing, like a missing file.
        Dim serialize As New XmlSerializer(GetType(Object))
        Dim fs As New FileStream(パス, FileMode.Open)
        Try
            result = serialize.Deserialize(fs)
        Catch ex As SerializationException
            result = Nothing
        Catch ex As InvalidOperationException
            result = Nothing
        Finally
            fs.Close()
        End Try

EndRoutine:

        Return result

    End Function

#End Region

#End Region
#Region "シリアル化・非シリアル化 関数"

#Region "シリアル化"

    Public Shared Sub XMLシリアル化(Of T)(ByVal オブジェクト As T, ByVal パス As String)
        'ファイルを開く
        Dim sw As New StreamWriter(パス, False, New UTF8Encoding(False))
        Try

            'XMLシリアライザを作成する
            Dim serializer As New XmlSerializer(GetType(T))
            'シリアル化し、書き込む
            serializer.Serialize(sw, オブジェクト)

        Catch ex As Exception
            Throw ex
        Finally
            'ファイルを閉じる
            sw.Close()
        End Try

    End Sub

#End Region
#Region "非シリアル化"

    Public Shared Function XML非シリアル化(Of T)(ByVal パス As String) As T
        'ファイルを開く
        Dim sr As New StreamReader(パス, New UTF8Encoding(False))
        Try
            'XMLシリアライザを作成する
            Dim serializer As New XmlSerializer(GetType(T))
            '読み込んで逆シリアル化する
            Return DirectCast(serializer.Deserialize(sr), T)
        Catch ex As Exception
            Throw ex
        Finally
            sr.Close()
        End Try
    End Function

#End Region

#End Region
#Region "シリアル化・非シリアル化 DataContract"

#Region "シリアル化"

    Public Shared Sub DataContractシリアル化(Of T)(ByVal オブジェクト As T, ByVal パス As String)

        'DataContractSerializerオブジェクトを作成
        Dim serializer As New DataContractSerializer(GetType(T))

        'ファイルを開く
        Dim fs As New FileStream(パス, FileMode.Create)

        'シリアル化し、XMLに保存する
        serializer.WriteObject(fs, オブジェクト)
        fs.Close()

    End Sub

#End Region
#Region "非シリアル化"

    Public Shared Function DataContract非シリアル化(Of T)(ByVal パス As String) As T

        ' For a value type T, Nothing returns its default, such as 0, so a missing file cannot be
        ' told apart from a stored default.
        If IO.File.Exists(パス) = False Then
            Return Nothing
        End If

        'DataContractSerializerオブジェクトを作成
        Dim serializer As New DataContractSerializer(GetType(T))

        'ファイルを開く
        Dim fs As New FileStream(パス, FileMode.Open, FileAccess.Read)

        '読み込んで逆シリアル化し、閉じる
        Dim objNew As T = DirectCast(serializer.ReadObject(fs), T)
        fs.Close()

        Return objNew

    End Function

#End Region

#End Region
#Region "DataContractシリアル化/ToString、DataContract非シリアル化/FromString"

    ''' <summary>
    ''' DataContractXMLシリアル化する
    ''' </summary>
    ''' <typeparam name="T">データ型</typeparam>
    ''' <param name="オブジェクト">シリアル化するオブジェクト</param>
    ''' <returns>シリアル化した文字列</returns>
    ''' <remarks></remarks>
    Public Shared Function DataContractシリアル化ToString(Of T)(ByVal オブジェクト As T) As String

        Using memory As New MemoryStream
            'DataContractSerializerオブジェクトを作成
            Dim serializer As New DataContractSerializer(GetType(T))

            'シリアル化し、XMLに保存する
            serializer.WriteObject(memory, オブジェクト)

            ' The bytes are decoded as UTF-8, which matches DataContract非シリアル化FromString encoding
            ' the text back to UTF-8 before reading.
            Dim xml As String = Encoding.UTF8.GetString(memory.ToArray())
            Return xml
        End Using

    End Function

    ''' <summary>
    ''' DataContractXML非シリアル化する
    ''' </summary>
    ''' <typeparam name="T">データ型</typeparam>
    ''' <param name="xml">XML文字列</param>
    ''' <returns>非シリアル化したオブジェクト</returns>
    ''' <remarks></remarks>
    Public Shared Function DataContract非シリアル化FromString(Of T)(ByVal xml As String) As T

        'DataContractSerializerオブジェクトを作成
        Dim serializer As New DataContractSerializer(GetType(T))

        'ファイルを開く
        Dim ms As New MemoryStream(System.Text.Encoding.UTF8.GetBytes(xml))
        ' The stream is disposed even when ReadObject throws, and the exception still reaches the
        ' caller.
        Try

            '読み込んで逆シリアル化し、閉じる
            Return DirectCast(serializer.ReadObject(ms), T)

        Finally
            If ms IsNot Nothing Then
                ms.Dispose()
            End If
        End Try

    End Function

#End Region
End Class
