''' <summary>
''' Runs a copy of DorteRio.exe from a temporary folder (its ProductFolder is the exe's folder) and
''' checks what it writes there and under HKLM\SOFTWARE\Dalrorio\Dalrorio12. Under Mono the HKLM
''' store is moved into a temporary folder as well (MONO_REGISTRY_PATH).
''' </summary>
Public Class DorteRioTests
    Implements IDisposable

    ''' <summary>
    ''' The field is shared, so the one folder named when the class is first used serves every test
    ''' and every child process; each Dispose deletes it.
    ''' </summary>
    Private Shared ReadOnly RegDir As String = Path.Combine(Path.GetTempPath(), "DorteRioTestReg" & Guid.NewGuid().ToString("N"))
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "DorteRioTest" & Guid.NewGuid().ToString("N"))

    Shared Sub New()
        ' A ProcessStartInfo takes its environment from this process, so every DorteRio.exe that
        ' Start runs reads and writes this same folder.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", RegDir)
    End Sub

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The copy's folder is the temporary dir, so every file the exe writes next to itself
        ' lands there and Dispose removes it.
        File.Copy(GetType(Global.DorteRio.CommonCode).Assembly.Location, Path.Combine(dir, "DorteRio.exe"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
        If Directory.Exists(RegDir) Then Directory.Delete(RegDir, True)
    End Sub

    Private Function Start(ParamArray args() As String) As Process
        ' Each argument is quoted and the arguments are joined with spaces, so an argument with
        ' spaces stays one argument: Start("FileDelete", a) runs mono "<dir>\DorteRio.exe"
        ' "FileDelete" "<a>".
        Dim psi As New ProcessStartInfo("mono", String.Join(" ", {Path.Combine(dir, "DorteRio.exe")}.Concat(args).Select(Function(a) """" & a & """")))
        psi.UseShellExecute = False
        ' "all" asks Mono to map Windows-style paths, ignoring case and taking backslashes as
        ' separators.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    Private Sub Exec(ParamArray args() As String)
        Using p = Start(args)
            ' A run still going after 30 seconds fails the test; the process is not killed here.
            Assert.True(p.WaitForExit(30000), "DorteRio " & args(0) & " did not finish (message box?)")
        End Using
    End Sub

    Private Shared Function Reg(name As String) As Object
        Using k = Registry.LocalMachine.OpenSubKey("SOFTWARE\Dalrorio\Dalrorio12")
            Return k?.GetValue(name)
        End Using
    End Function

    <Fact>
    Public Sub D1_Subjects_iniとExecuteVersion()
        ' The Install arguments land in A02's columns: 20240101 as Version (replaced below by
        ' ChangeVersion), True as 利用期限有効, 2030/01/01 as 利用期限 and False as クラウド.
        Exec("Install", "A01,A02", "20240101", "True", "2030/01/01", "False")
        Exec("Uninstall", "A01")
        Exec("ChangeVersion", "20250101")
        Dim ds As New Global.DorteRio.DataSetSubjects
        ds.ReadXml(Path.Combine(dir, "Subjects.ini"), XmlReadMode.IgnoreSchema)
        ' Uninstall removed A01's row, while A02's row stayed.
        Assert.Null(ds.Tables(0).Rows.Find("A01"))
        Dim r = ds.Tables(0).Rows.Find("A02")
        Assert.Equal("20250101", r("Version"))
        Assert.True(r("利用期限有効"))
        Assert.Equal(#1/1/2030#, r("利用期限"))
        Assert.False(r("クラウド"))
        Assert.Equal("20250101", Reg("ExecuteVersion"))

        Exec("UninstallAll")
        ' UninstallAll removes both the file and the ExecuteVersion value.
        Assert.False(File.Exists(Path.Combine(dir, "Subjects.ini")))
        Assert.Null(Reg("ExecuteVersion"))
    End Sub

    <Fact>
    Public Sub D2_Act_iniは暗号化した認証記録()
        Exec("Activate", "A01,A02", "SER-1")
        Exec("Unactivate", "A01")
        Dim act = Path.Combine(dir, "Act.ini")
        ' The serial must not appear in the file as plain text.
        Assert.DoesNotContain("SER-1", File.ReadAllText(act))
        ' Rijndael key and IV from the password's UTF-8 bytes: zero-padded to 32, XOR-folded into 16
        ' (as Dalrorio's ファイル復号化 reads it).
        Dim pw = Text.Encoding.UTF8.GetBytes("ENCRYPT_PASSWORD_PLACEHOLDER")
        Dim iv(15) As Byte
        ' Byte i is XORed into iv(i Mod 16), so bytes 16 apart fold together; for example, bytes 0
        ' and 16 both go into iv(0).
        For i = 0 To pw.Length - 1 : iv(i Mod 16) = iv(i Mod 16) Xor pw(i) : Next
        Dim rij As New RijndaelManaged With {.Key = pw.Concat(New Byte(3) {}).ToArray(), .IV = iv}
        Dim ds As New Global.DorteRio.DataSetAct
        ' The file is decrypted and read as UTF-8 into one string, and ReadXml then parses that
        ' string.
        Using s As New StreamReader(New CryptoStream(File.OpenRead(act), rij.CreateDecryptor(), CryptoStreamMode.Read), Text.Encoding.UTF8)
            ds.ReadXml(New StringReader(s.ReadToEnd()), XmlReadMode.IgnoreSchema)
        End Using
        Assert.Null(ds.Tables(0).Rows.Find("A01"))
        Dim r = ds.Tables(0).Rows.Find("A02")
        Assert.Equal("SER-1", r("SerialNO"))
        Assert.Equal(Today, r("ActivateDate"))
    End Sub

    <Fact>
    Public Sub D3_HKLMの設定値()
        Exec("SetRegistry", "N1-V1,N2-V2")
        Exec("psInitialSettings", "True,S01,False,False")
        ' SetRegistry takes comma-separated name-value pairs, each joined by a hyphen and written
        ' as one value: N2-V2 becomes N2 = V2.
        Assert.Equal("V2", Reg("N2"))
        ' Of psInitialSettings' list, the first item went to psプレミアムシステム有効_初期値 and the second to
        ' psスクールID.
        Assert.Equal("True", Reg("psプレミアムシステム有効_初期値"))
        Assert.Equal("S01", Reg("psスクールID"))

        Exec("psInitialSettings_SchoolID")
        Exec("psInitialSettings_PremiumSystem", "False")
        ' Given no school ID, the value is set to an empty string rather than removed.
        Assert.Equal("", Reg("psスクールID"))
        Assert.Equal("False", Reg("psプレミアムシステム有効_初期値"))

        Exec("psInitialSettingsClear")
        ' psInitialSettingsClear deletes the values, so Reg gives Nothing.
        Assert.Null(Reg("psスクールID"))
        Assert.Null(Reg("psプレミアムシステム有効_初期値"))
    End Sub

    <Fact>
    Public Sub D4_ファイルのコピーと削除()
        Dim a = Path.Combine(dir, "a.txt")
        File.WriteAllText(a, "A")
        ' FileCopy takes one argument, source and target joined by a hyphen; the GUID's N format
        ' puts no hyphen into the folder's name.
        Exec("FileCopy", a & "-" & Path.Combine(dir, "b.txt"))
        Exec("FileDelete", a)
        ' FileCopy2 copies pair by pair from the source list to the target list: b.txt goes to
        ' c.txt, and the missing none.txt leaves d.txt uncreated.
        Exec("FileCopy2", dir, dir, "b.txt,none.txt", "c.txt,d.txt")
        Assert.False(File.Exists(a))
        Assert.Equal("A", File.ReadAllText(Path.Combine(dir, "b.txt")))
        Assert.Equal("A", File.ReadAllText(Path.Combine(dir, "c.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "d.txt")))
    End Sub

    <Fact>
    Public Sub 引数が足りなければメッセージを出して何も書かない()
        Using p = Start("Install", "A01", "20240101")
            ' The message box keeps the process waiting for OK.
            Assert.False(p.WaitForExit(5000))
            ' Install gets two of its five arguments here; killing the process leaves the message
            ' unanswered, and the checks below show nothing was written before it.
            p.Kill()
        End Using
        Assert.False(File.Exists(Path.Combine(dir, "Subjects.ini")))
        Assert.Null(Reg("ExecuteVersion"))
    End Sub

End Class
