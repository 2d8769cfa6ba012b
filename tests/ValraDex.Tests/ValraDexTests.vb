Imports Microsoft.Win32

' The update test asks the shared cloud service what changed since a time; no other test may add updates meanwhile.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a copy of ValraDex.exe the way JalteLio and the installer do: from the program folder
''' (its StartupPath is the target), with HKLM\SOFTWARE\Dalrorio\Dalrorio12\Source pointing at a copy
''' of Package/. Under Mono the HKLM store is moved into a temporary folder (MONO_REGISTRY_PATH); the
''' PC is pinned to Windows 7 with the code's own FakeClientPC switch (HKCU ...\Dalrorio12Staff).
''' </summary>
Public Class ValraDexTests
    Implements IDisposable

    Private Shared ReadOnly RegDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ValraDexTestReg" & Guid.NewGuid().ToString("N"))
    Private Shared ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory
    Private Const Key As String = "SOFTWARE\Dalrorio\Dalrorio12"
    Private Const Staff As String = "SOFTWARE\Dalrorio\Dalrorio12Staff"
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "ValraDexTest" & Guid.NewGuid().ToString("N"))
    Private ReadOnly pkg As String = IO.Path.Combine(dir, "pkg")
    Private ReadOnly target As String = IO.Path.Combine(dir, "target")

    ''' <summary>
    ''' Runs before the first test instance is built, so every registry access in this process and
    ''' in the ValraDex processes it starts (they inherit the environment) uses the temporary store
    ''' in RegDir.
    ''' </summary>
    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", RegDir)
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from its own copy of
    ''' Package/ and a fresh program folder.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(pkg)
        For Each f In Directory.GetFiles(IO.Path.Combine(Bin, "..", "..", "..", "Package"))
            File.Copy(f, IO.Path.Combine(pkg, IO.Path.GetFileName(f)))
        Next
        CopyProgram(target)
        ' Source points ValraDex at this test's package copy; the Staff values stand in for the
        ' Windows version of the PC.
        SetReg(Registry.LocalMachine, Key, "Source", pkg & "/")
        SetReg(Registry.CurrentUser, Staff, "FakeClientPC", "True")
        SetReg(Registry.CurrentUser, Staff, "FakeClientPCWindowsVersion", "Windows7")
    End Sub

    ''' <summary>
    ''' DeleteValue with False does not throw when a value is already gone; the folders of this test
    ''' and the moved registry store are removed with everything in them.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Using k = Registry.CurrentUser.OpenSubKey(Staff, True)
            k.DeleteValue("FakeClientPC", False)
            k.DeleteValue("FakeClientPCWindowsVersion", False)
        End Using
        Directory.Delete(dir, True)
        If Directory.Exists(RegDir) Then Directory.Delete(RegDir, True)
    End Sub

    ''' <summary>
    ''' Copies every DLL plus each file whose name starts with ValraDex.exe (the executable and its
    ''' .config), overwriting, so it can also fill the service-pack folder.
    ''' </summary>
    Private Shared Sub CopyProgram(folder As String)
        Directory.CreateDirectory(folder)
        For Each f In Directory.GetFiles(Bin).Where(Function(x) x.EndsWith(".dll") OrElse IO.Path.GetFileName(x).StartsWith("ValraDex.exe"))
            File.Copy(f, IO.Path.Combine(folder, IO.Path.GetFileName(f)), True)
        Next
    End Sub

    Private Shared Sub SetReg(root As RegistryKey, name As String, value As String, data As String)
        Using k = root.CreateSubKey(name)
            k.SetValue(value, data)
        End Using
    End Sub

    ''' <summary>
    ''' Reads HKLM only; returns Nothing when the key is missing, which the uninstall test relies
    ''' on.
    ''' </summary>
    Private Shared Function Reg(name As String, value As String) As Object
        Using k = Registry.LocalMachine.OpenSubKey(name)
            Return k?.GetValue(value)
        End Using
    End Function

    ''' <summary>
    ''' The path is quoted because the temp folder may contain spaces; MONO_IOMAP=all lets Mono
    ''' resolve the program's backslash paths and case-differing file names.
    ''' </summary>
    Private Shared Function Start(folder As String, args As String) As Process
        Dim psi As New ProcessStartInfo("mono", """" & IO.Path.Combine(folder, "ValraDex.exe") & """ " & args)
        psi.UseShellExecute = False
        psi.WorkingDirectory = folder
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    ''' <summary>
    ''' Waits at most 60 seconds; a hung process (usually a message box) is killed first so it does
    ''' not outlive the test, then the assertion fails with the arguments.
    ''' </summary>
    Private Shared Sub Exec(folder As String, args As String)
        Using p = Start(folder, args)
            Dim done = p.WaitForExit(60000)
            If Not done Then p.Kill()
            Assert.True(done, "ValraDex " & args & " did not finish (message box?)")
        End Using
    End Sub

    ''' <summary>
    ''' Splits Windows-style paths on backslashes so they work on Mono, e.g. "Guide\S01\ガイド.txt"
    ''' becomes target/Guide/S01/ガイド.txt.
    ''' </summary>
    Private Function T(relative As String) As String
        Return IO.Path.Combine({target}.Concat(relative.Split("\"c)).ToArray())
    End Function

    ''' <summary>
    ''' IgnoreSchema reads only the rows that match the typed DataSet's tables; the subjects are in
    ''' its first table.
    ''' </summary>
    Private Function Subjects() As DataTable
        Dim ds As New Global.ValraDex.DataSetSubjects
        ds.ReadXml(T("Subjects.ini"), XmlReadMode.IgnoreSchema)
        Return ds.Tables(0)
    End Function

    <Fact>
    Public Sub V1_MediaInstall()
        ' These package files are checked after the install: the empty premium file yields the
        ' registry default "True", the school ID file yields psスクールID, and listing
        ' RegisterSchoolID.ini in FilesFromPackageToProgramFiles.ini copies it into the program
        ' folder.
        File.WriteAllText(IO.Path.Combine(pkg, "EnablePremiumSystem.ini"), "")
        File.WriteAllText(IO.Path.Combine(pkg, "RegisterSchoolID.ini"), "SCH01")
        File.WriteAllText(IO.Path.Combine(pkg, "FilesFromPackageToProgramFiles.ini"), "RegisterSchoolID.ini")
        Exec(target, "MediaInstall Install")

        ' Shift_JIS and UTF-8 entry names; the Windows 7 variant of the category, the subject outside it
        For Each f In {"読んでください.txt", "CommonData\共通.txt", "LearningItems\学習項目.txt", "Guide\S01\ガイド.txt",
                       "Simulation\S03\シミュレーション.txt", "QuestionData\S01.QuestionData.xml", "QuestionData\S03.QuestionData.xml",
                       "SyncTime\Program.SyncTime.xml", "SyncTime\S01.SyncTime.xml", "RegisterSchoolID.ini",
                       "CommonData\正解.wav", "Resource\S06.1.accdb", "Simulation\S01.1.0.bmp"}
            ' The file name is the failure message, so a missing file is named.
            Assert.True(File.Exists(T(f)), f)
        Next
        ' S02 is in the install log's subject string but gets neither a guide folder nor a row in
        ' Subjects.ini.
        Assert.False(Directory.Exists(T("Guide\S02")))
        ' The order of the IDs is part of the comparison.
        Assert.Equal({"S01", "S03", "S04", "S05", "S06", "50001"}, Subjects().Rows.Cast(Of DataRow).Select(Function(r) CStr(r("科目ID"))))

        Dim log As New Global.ValraDex.DataSetInstallLog
        log.ReadXml(T("InstallLog.ini"), XmlReadMode.IgnoreSchema)
        ' The media install writes the first log row; the update test later expects a second row
        ' with -1.
        Assert.Equal(1, log.Tables(0).Rows(0)("SeihinID"))
        Assert.Equal("S01,S02,S03,S04,S05,S06,50001", log.Tables(0).Rows(0)("SubjectString"))

        Assert.Equal("""" & target & "\Dalrorio.exe"" %1", Reg("SOFTWARE\Classes\narerodirectlink\shell\open\command", ""))
        Assert.Equal("True", Reg(Key, "psプレミアムシステム有効_初期値"))
        Assert.Equal("SCH01", Reg(Key, "psスクールID"))
    End Sub

    <Fact>
    Public Sub V1_ProgramOnly_同期時刻が新しい時だけ展開()
        ' ProgramOnly lays out common files but no subject data.
        Exec(target, "ProgramOnly Install")
        Assert.True(File.Exists(T("CommonData\共通.txt")))
        Assert.False(File.Exists(T("Subjects.ini")))
        Assert.False(Directory.Exists(T("QuestionData")))

        ' The package's sync time is not newer than the one just installed, so Maintenance must
        ' not bring the deleted file back.
        File.Delete(T("読んでください.txt"))
        Exec(target, "ProgramOnly Maintenance")
        Assert.False(File.Exists(T("読んでください.txt")))
    End Sub

    <Fact>
    Public Sub V1_ServicePack_新しい科目だけ入れ直す()
        ' The service pack is a byte copy of the package plus the program, with the install type
        ' switched to ServicePack and the S01 sync time moved later; only S01 counts as new.
        Exec(target, "MediaInstall Install")
        Dim sp = IO.Path.Combine(dir, "sp")
        Directory.CreateDirectory(sp)
        For Each f In Directory.GetFiles(pkg)
            File.WriteAllBytes(IO.Path.Combine(sp, IO.Path.GetFileName(f)), File.ReadAllBytes(f))
        Next
        CopyProgram(sp)
        File.WriteAllText(IO.Path.Combine(sp, "InstallSettings.xml"), File.ReadAllText(IO.Path.Combine(sp, "InstallSettings.xml")).Replace("MediaInstall", "ServicePack"))
        File.WriteAllText(IO.Path.Combine(sp, "S01.SyncTime.xml"), File.ReadAllText(IO.Path.Combine(sp, "S01.SyncTime.xml")).Replace("2024-04-01", "2024-05-01"))
        ' Target tells the service pack where the installed program lives, because it runs from
        ' the package folder.
        SetReg(Registry.LocalMachine, Key, "Target", target)
        ' S01 is newer, so its deleted guide must come back and the old file listed for removal
        ' must go; S03 is not newer, so its deleted simulation must stay gone.
        File.Delete(T("Guide\S01\ガイド.txt"))
        File.WriteAllText(T("Guide\S01_old.txt"), "listed in UpdateList.xml")
        File.Delete(T("Simulation\S03\シミュレーション.txt"))

        ' Run as a service pack is run: no arguments, from the package folder. It ends with a message box.
        Using p = Start(sp, "")
            Dim log As New Global.ValraDex.DataSetInstallLog
            ' Polls for up to 120 × 500 ms = 60 s and stops when the process exits or the log
            ' holds two rows (install plus service pack), since the process then waits on its
            ' message box.
            For i = 1 To 120
                If p.WaitForExit(500) Then Exit For
                ' Read errors while the log is missing or half written are ignored until the next
                ' poll.
                Try
                    log.Clear()
                    log.ReadXml(T("InstallLog.ini"), XmlReadMode.IgnoreSchema)
                    If log.Tables(0).Rows.Count = 2 Then Exit For
                Catch ex As Exception
                End Try
            Next
            If Not p.HasExited Then p.Kill()
        End Using

        Assert.True(File.Exists(T("Guide\S01\ガイド.txt")))
        Assert.False(File.Exists(T("Guide\S01_old.txt")))
        Assert.False(File.Exists(T("Simulation\S03\シミュレーション.txt")))
        Assert.False(Directory.Exists(T("Guide\S02")))
        Assert.Equal(6, Subjects().Rows.Count)
        ' The new version starts with the later sync time given to S01.
        Assert.Equal("2024.5.1", Left(Subjects().Rows.Find("S01")("Version"), 8))
        Assert.Equal("""" & target & "\Dalrorio.exe"" %1", Reg("SOFTWARE\Classes\narerodirectlink\shell\open\command", ""))
    End Sub

    ''' <summary>
    ''' Anonymous read access lets ValraDex download without storage credentials.
    ''' </summary>
    Private Sub PutBlob(container As String, name As String, text As String)
        Dim account As New Microsoft.WindowsAzure.Storage.CloudStorageAccount(New Microsoft.WindowsAzure.Storage.Auth.StorageCredentials(DalrorioStorageAccountName, DalrorioStorageAccessKey), New Uri(blobUrl), Nothing, Nothing, Nothing)
        Dim c = account.CreateCloudBlobClient().GetContainerReference(container)
        c.CreateIfNotExists()
        c.SetPermissions(New Microsoft.WindowsAzure.Storage.Blob.BlobContainerPermissions With {.PublicAccess = Microsoft.WindowsAzure.Storage.Blob.BlobContainerPublicAccessType.Blob})
        c.GetBlockBlobReference(name).UploadText(text)
    End Sub

    ''' <summary>
    ''' Reads a sync-time file written by DataContractSerializer as a nullable Date.
    ''' </summary>
    Private Shared Function Sync(file As String) As Date
        Using s = IO.File.OpenRead(file)
            Return New Runtime.Serialization.DataContractSerializer(GetType(Date?)).ReadObject(s)
        End Using
    End Function

    ''' <summary>Needs the cloud service replacement (stubs/DalrorioCloudServer) and azurite running.</summary>
    <Fact>
    Public Sub V2_UpdateRestart_AutoUpdateProgram()
        Exec(target, "MediaInstall Install")
        Dim ds As New Global.ValraDex.DataSetSubjects
        ds.ReadXml(T("Subjects.ini"), XmlReadMode.IgnoreSchema)
        ' S03 becomes a cloud subject; its guide update below is expected not to be downloaded.
        ds.Tables(0).Rows.Find("S03")("クラウド") = True
        ds.WriteXml(T("Subjects.ini"), XmlWriteMode.IgnoreSchema)
        ' Last synchronised now: only the updates registered below (a few ms later) are newer.
        Dim t0 = Date.UtcNow
        ' Program, S01 and S03 all count as synced at t0, so only updates timed after t0 apply.
        For Each f In {"SyncTime\Program.SyncTime.xml", "SyncTime\S01.SyncTime.xml", "SyncTime\S03.SyncTime.xml"}
            Using s = File.Create(T(f))
                Call New Runtime.Serialization.DataContractSerializer(GetType(Date?)).WriteObject(s, New Date?(t0))
            End Using
        Next
        ' A unique id marks this run's blobs, readme text and learning-area name, so leftovers
        ' from earlier runs cannot satisfy the assertions.
        Dim id = Guid.NewGuid().ToString("N")
        PutBlob("programfiles", "読んでください.txt", id)
        PutBlob("guide", "S01_" & id & ".txt", "new")
        PutBlob("guide", "S03_" & id & ".txt", "cloud subject")
        PutBlob("programfiles", "自動" & id & ".txt", "auto")
        PutBlob("programfiles", "手動" & id & ".txt", "manual")
        ' Builds an update of the given kind, stamped ms milliseconds after t0.
        Dim u = Function(kind As Integer, subject As String, container As String, blob As String, ms As Integer) New Global.ValraDex.DalrorioCloudService.アップデート With {
            .アップデート区分 = kind, .科目ID = subject, .コンテナ名 = container, .ブロブ名 = blob, .アップデート時刻 = t0.AddMilliseconds(ms)}
        Dim sc As New Global.ValraDex.ServiceClientRun
        ' The learning-area name carries the id so the downloaded S01 question data can be
        ' recognised.
        sc.RunFunc1(AddressOf Service.AddRange学習分野, {New Global.ValraDex.DalrorioCloudService.学習分野 With {.学習分野ID = 1, .科目ID = "S01", .学習分野名 = id}})
        ' Expected sync results: Program ends at +10 (its only update), S01 at +40, the latest of
        ' its updates at +20, +30 and +40.
        sc.RunFunc1(AddressOf Service.AddRangeアップデート, {u(0, "", "programfiles", "読んでください.txt", 10), u(3, "S01", "guide", "S01/ガイド.txt", 30),
            u(2, "S01", "guide", "S01_" & id & ".txt", 20), u(2, "S03", "guide", "S03_" & id & ".txt", 20), u(1, "S01", "questiondata", "S01", 40)})
        ' ValraDex gets the script's path as an argument; the marker file the script touches
        ' proves it ran the restart.
        Dim restart = IO.Path.Combine(dir, "restart.sh")
        File.WriteAllText(restart, "#!/bin/sh" & vbLf & "touch """ & dir & "/restarted""" & vbLf)
        Process.Start("chmod", "+x " & restart).WaitForExit()

        Exec(target, "UpdateRestart """ & restart & """")

        Assert.Equal(id, File.ReadAllText(T("読んでください.txt")))
        Assert.Equal(t0.AddMilliseconds(10), Sync(T("SyncTime\Program.SyncTime.xml")))
        Assert.False(File.Exists(T("Guide\S01\ガイド.txt")))
        Assert.True(File.Exists(T("Guide\S01_" & id & ".txt")))
        Assert.False(File.Exists(T("Guide\S03_" & id & ".txt")))
        Assert.Contains(id, File.ReadAllText(T("QuestionData\S01.QuestionData.xml")))
        Assert.Equal(t0.AddMilliseconds(40), Sync(T("SyncTime\S01.SyncTime.xml")))
        Dim log As New Global.ValraDex.DataSetInstallLog
        log.ReadXml(T("InstallLog.ini"), XmlReadMode.IgnoreSchema)
        ' The second log row, with SeihinID -1, records the update run.
        Assert.Equal(-1, log.Tables(0).Rows(1)("SeihinID"))
        Assert.True(File.Exists(IO.Path.Combine(dir, "restarted")))

        ' Automatic update of the program: only updates marked for it.
        Dim auto = u(0, "", "programfiles", "自動" & id & ".txt", 50)
        auto.自動アップデート = True
        sc.RunFunc1(AddressOf Service.AddRangeアップデート, {auto, u(0, "", "programfiles", "手動" & id & ".txt", 50)})
        Exec(target, "AutoUpdateProgram")
        Assert.True(File.Exists(T("自動" & id & ".txt")))
        Assert.False(File.Exists(T("手動" & id & ".txt")))
    End Sub

    <Fact>
    Public Sub V3_Uninstall()
        Exec(target, "MediaInstall Install")
        Assert.True(Directory.Exists(T("ResourceCorrect")))
        Exec(target, "Uninstall")
        ' Reg returns Nothing because the uninstall removed the key.
        Assert.Null(Reg("SOFTWARE\Classes\narerodirectlink", ""))
        Assert.False(Directory.Exists(T("ResourceCorrect")))
        Assert.False(Directory.Exists(T("CompletionExample")))
    End Sub

    <Fact>
    Public Sub 不適切なインストール区分_何もインストールしない()
        ' CmdArg_InstallType is shared state in the test process, so it is restored in Finally.
        Dim before = Global.ValraDex.Dalrorio.CmdArg_InstallType
        Try
            Global.ValraDex.Dalrorio.CmdArg_InstallType = "Bogus"
            Dim ex = Assert.Throws(Of Exception)(Function() Global.ValraDex.Dalrorio.InstallType)
            Assert.Equal("このインストール区分は不適切です", ex.Message)
        Finally
            Global.ValraDex.Dalrorio.CmdArg_InstallType = before
        End Try

        ' The program shows that message in a message box and waits.
        Using p = Start(target, "Bogus")
            ' The process must still be running after 5 s (waiting on the message box) and is then
            ' killed.
            Assert.False(p.WaitForExit(5000))
            p.Kill()
        End Using
        ' Nothing besides the copied DLLs and ValraDex.exe files may appear in the program folder.
        Assert.Empty(Directory.GetFileSystemEntries(target).Where(Function(f) Not f.EndsWith(".dll") AndAlso Not f.Contains("ValraDex.exe")))
    End Sub

End Class
