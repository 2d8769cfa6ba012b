Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' The setup builder makes a package of this program folder that ValraDex (run as a process, HKLM in a
''' folder of the test's own, written by DorteRio as the README does) installs; a service pack that ValraDex applies
''' as ServicePack; an upload to the blob server registered as a DL file; the batch. The start menu's demo check and
''' the MSI builder. The forms' own handlers run.
''' </summary>
<Collection("ProductFolder")>
Public Class PackagingTests
    Implements IDisposable

    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)
    Private Shared ReadOnly Root As String = Path.Combine(Path.GetDirectoryName(GetType(PackagingTests).Assembly.Location), "..", "..", "..", "..", "..")
    Private Shared ReadOnly ValraDexBin As String = Path.Combine(Root, "004_ValraDex", "src", "bin", "Debug", "net48")
    Private ReadOnly tmp As String = Path.Combine(Path.GetTempPath(), "PackagingTests" & Guid.NewGuid().ToString("N"))

    ''' <summary>The masters are read once per program: the next test reads its own again.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(tmp) Then Directory.Delete(tmp, True)
        For Each f In {"m_製品マスターc", "m_科目カテゴリc"}
            GetType(Dalrorio).GetField(f, BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Next
    End Sub

    ''' <summary>Products 1 and 9 (K91, K92, no category); K91's question data, sync time, guide and correct answer; the updater beside the program.</summary>
    Private Shared Sub LayOut(ByVal 同期時刻 As Date)
        File.WriteAllText(Path.Combine(Folder, "SetupSettings.ini"), "<DataSetSetupSettings>" &
            "<製品マスター><製品ID>1</製品ID><製品名>別の製品</製品名><科目ID>S01</科目ID></製品マスター>" &
            "<製品マスター><製品ID>9</製品ID><製品名>パック9</製品名><科目ID>K91,K92</科目ID></製品マスター>" &
            "<科目マスター><科目ID>S01</科目ID><科目名>Windows</科目名><WindowsVersion>-1</WindowsVersion><OfficeVersion>-1</OfficeVersion></科目マスター>" &
            "<科目マスター><科目ID>K91</科目ID><科目名>Word</科目名><WindowsVersion>-1</WindowsVersion><OfficeVersion>-1</OfficeVersion></科目マスター>" &
            "<科目マスター><科目ID>K92</科目ID><科目名>Excel</科目名><WindowsVersion>-1</WindowsVersion><OfficeVersion>-1</OfficeVersion></科目マスター></DataSetSetupSettings>")
        GetType(Dalrorio).GetField("m_製品マスターc", BindingFlags.Static Or BindingFlags.NonPublic).SetValue(Nothing, Nothing)
        Dalrorio.科目マスターc.バインド()
        For Each d In {"DalrorioProducts", "SetupBuilderTemplates", "Guide", "ResourceCorrect", "Demo"}
            If Directory.Exists(Path.Combine(Folder, d)) Then Directory.Delete(Path.Combine(Folder, d), True)
        Next
        For Each d In {"QuestionData", "SyncTime", "Guide", "ResourceCorrect"}
            Directory.CreateDirectory(Path.Combine(Folder, d))
        Next
        File.WriteAllText(Path.Combine(Folder, "QuestionData", "K91.QuestionData.xml"), "<QuestionData xmlns=""http://schemas.datacontract.org/2004/07/WCFServiceWebRole1""/>")
        For Each name In {"Program", "K91"}
            CommonCode.DataContractシリアル化(Of Date?)(同期時刻, Path.Combine(Folder, "SyncTime", name & ".SyncTime.xml"))
        Next
        File.WriteAllText(Path.Combine(Folder, "Guide", "K91.1.txt"), "guide")
        File.WriteAllText(Path.Combine(Folder, "ResourceCorrect", "K91.1.txt"), "correct")
        For Each f In {"ValraDex.exe", "ValraDex.exe.config"}
            File.Copy(Path.Combine(ValraDexBin, f), Path.Combine(Folder, f), True)
        Next
    End Sub

    ''' <summary>The builder with product 9 selected.</summary>
    Private Shared Function Builder() As セットアップBuilder
        Dim form As New セットアップBuilder
        form.Show()
        Member(Of ListView)(form, "lv製品").Items.Cast(Of ListViewItem).Single(Function(x) x.Text = "9").Selected = True
        Return form
    End Function

    Private Shared Function パッケージ(form As セットアップBuilder) As String
        Return Path.Combine(Folder, "DalrorioProducts", Member(Of TextBox)(form, "txtフォルダ名").Text)
    End Function

    ''' <summary>Runs a program of the build under Mono with HKLM in reg; 終了 tells when it has done its work (it may end with a message box).</summary>
    Private Shared Sub Exec(exe As String, args As String, dir As String, reg As String, Optional 終了 As Func(Of Boolean) = Nothing)
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False, .WorkingDirectory = dir}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("MONO_REGISTRY_PATH") = reg
        Using p = Process.Start(psi)
            For i = 1 To 120
                If p.WaitForExit(500) OrElse (終了 IsNot Nothing AndAlso 終了()) Then Exit For
            Next
            If Not p.HasExited Then p.Kill()
        End Using
    End Sub

    ''' <summary>The HKLM value the product's installer writes, in Mono's registry store reg.</summary>
    Private Shared Sub SetRegistry(reg As String, name As String, value As String)
        Dim key = Path.Combine(reg, "LocalMachine", "software", "dalrorio", "dalrorio12")
        Directory.CreateDirectory(key)
        File.WriteAllText(Path.Combine(key, "values.xml"), New Xml.Linq.XElement("values", New Xml.Linq.XElement("value", New Xml.Linq.XAttribute("name", name), New Xml.Linq.XAttribute("type", "string"), value)).ToString)
    End Sub

    ''' <summary>The updater's DLLs of the build beside the updater the package carries.</summary>
    Private Shared Sub ValraDexを置く(pkg As String, dir As String)
        Directory.CreateDirectory(dir)
        If pkg <> dir Then File.Copy(Path.Combine(pkg, "ValraDex.exe"), Path.Combine(dir, "ValraDex.exe"), True)
        For Each f In Directory.GetFiles(ValraDexBin, "*.dll")
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)), True)
        Next
    End Sub

    <Fact>
    Public Sub ビルドしたパッケージをValraDexがMediaInstallでインストールする()
        LayOut(New Date(2024, 4, 1, 0, 0, 0, DateTimeKind.Utc))
        Dim pkg As String
        Using form = Builder()
            Member(Of CheckBox)(form, "ck自動アップデート有効").Checked = True
            Member(Of CheckBox)(form, "ck認証済科目有効").Checked = True
            Member(Of TextBox)(form, "txt認証済科目").Text = "K91"
            Dim shown = 応答しながら(Sub() Handler(form, "btnOK_Click"))
            pkg = パッケージ(form)
            Assert.StartsWith("パッケージをビルドしました", shown.Single)
        End Using
        ' Pre-activated subjects stay in InstallSettings.xml: no file lets them pass the activation.
        Assert.False(File.Exists(Path.Combine(pkg, "ActivatedSubjects.ini")))
        Assert.False(File.Exists(Path.Combine(pkg, "K91.ResourceCorrect.zip")))

        Dim target = Path.Combine(tmp, "target")
        Dim reg = Path.Combine(tmp, "reg")
        ValraDexを置く(pkg, target)
        SetRegistry(reg, "Source", pkg & "/")
        Exec(Path.Combine(target, "ValraDex.exe"), "MediaInstall Install", target, reg)

        ' The second product of the program's master is the one installed: the package lists it first.
        Dim log As New DataSet
        log.ReadXml(Path.Combine(target, "InstallLog.ini"))
        Assert.Equal("9", log.Tables(0).Rows(0)("SeihinID"))
        Assert.Contains("<科目ID>K92</科目ID>", File.ReadAllText(Path.Combine(target, "Subjects.ini")))
        For Each f In {"QuestionData/K91.QuestionData.xml", "SyncTime/K91.SyncTime.xml", "Guide/K91.1.txt", "xunit.console.exe", "SetupSettings.ini"}
            Assert.True(File.Exists(Path.Combine(target, f)), f)
        Next
        Assert.Equal("AutoUpdate", File.ReadAllText(Path.Combine(target, "AutoUpdate.ini")).Trim)
    End Sub

    <Fact>
    Public Sub サービスパックをValraDexがServicePackとして適用する()
        Dim 新 = New Date(2024, 6, 1, 0, 0, 0, DateTimeKind.Utc)
        LayOut(新)
        File.WriteAllText(Path.Combine(Folder, "Guide", "K91.2.txt"), "new guide")
        Dim sp As String
        Using form = Builder()
            Dim shown = 応答しながら(Sub() Handler(form, "menuサービスパックをビルド_Click"))
            Assert.Equal({"サービスパックをビルドしました"}, shown)
            sp = Directory.GetDirectories(Path.Combine(Folder, "DalrorioProducts"), "ServicePack_*").Single
        End Using
        Assert.Contains("<Value>ServicePack</Value>", File.ReadAllText(Path.Combine(sp, "InstallSettings.xml")))
        Assert.True(File.Exists(Path.Combine(sp, "UpdateList.xml")))

        ' Installed before: K91 with an older sync time, K92 not installed.
        Dim target = Path.Combine(tmp, "target")
        Directory.CreateDirectory(Path.Combine(target, "SyncTime"))
        File.WriteAllText(Path.Combine(target, "Subjects.ini"), "<DataSetSubjects><科目tbl><科目ID>K91</科目ID></科目tbl></DataSetSubjects>")
        CommonCode.DataContractシリアル化(Of Date?)(新.AddMonths(-2), Path.Combine(target, "SyncTime", "K91.SyncTime.xml"))
        Dim reg = Path.Combine(tmp, "reg")
        ValraDexを置く(sp, sp)
        SetRegistry(reg, "Target", target)
        ' Run as a service pack is: no arguments, from its folder; it ends with a message box once InstallLog.ini is written.
        Exec(Path.Combine(sp, "ValraDex.exe"), "", sp, reg, Function() File.Exists(Path.Combine(target, "InstallLog.ini")))

        Assert.True(File.Exists(Path.Combine(target, "Guide", "K91.2.txt")))
        Assert.Equal(新, CommonCode.DataContract非シリアル化(Of Date?)(Path.Combine(target, "SyncTime", "K91.SyncTime.xml")).Value)
        Assert.DoesNotContain("K92", File.ReadAllText(Path.Combine(target, "Subjects.ini")))
    End Sub

    <Fact>
    Public Sub 圧縮したパッケージがブロブに上がりDLファイルになる()
        LayOut(Date.UtcNow)
        Dim container = "pack27" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "セットアップビルダアップロード先", container)
        Using form = Builder()
            Member(Of CheckBox)(form, "ckパッケージを圧縮する").Checked = True
            応答しながら(Sub() Handler(form, "btnOK_Click"))
            Member(Of ComboBox)(form, "cmbテンプレート_アップロード").SelectedItem = container
            Dim blob = Path.GetFileName(パッケージ(form)) & ".zip"

            Assert.Equal({"パッケージをアップロードしてください：" & blob}, 応答しながら(Sub() Handler(form, "llblDLFiles_Click")))
            Assert.Equal({"パッケージをアップロードしました"}, 応答しながら(Sub() Handler(form, "menuパッケージをアップロード_Click")))
            Assert.True(DalrorioCloud.BlobExists(container, blob))
            Assert.Equal(DalrorioCloud.DalrorioStorageUrl & container & "/" & blob, Member(Of LinkLabel)(form, "llblAddress").Text)

            応答しながら(Sub() Handler(form, "llblDLFiles_Click"))
            Assert.Contains(DalrorioCloud.Service.GetDLファイル("dalrorio", "YOUR_PASSWORD"), Function(x) x.DLファイル名 = blob AndAlso x.製品ID = 9)
        End Using
    End Sub

    ''' <summary>クラウド科目を指定する can be ticked while クラウド製品 is; unticking the product unticks it.</summary>
    <Fact>
    Public Sub クラウド科目はクラウド製品のときに指定できる()
        LayOut(Date.UtcNow)
        Using form = Builder()
            Dim 製品 = Member(Of CheckBox)(form, "ckクラウド製品"), 科目 = Member(Of CheckBox)(form, "ckクラウド科目を指定する")
            Assert.False(科目.Enabled)
            製品.Checked = True
            科目.Checked = True
            Assert.True(科目.Enabled AndAlso Member(Of TextBox)(form, "txtクラウド科目を指定する").Enabled AndAlso Member(Of Button)(form, "btnクラウド科目を指定する").Enabled)
            製品.Checked = False
            Assert.False(科目.Enabled OrElse 科目.Checked OrElse Member(Of TextBox)(form, "txtクラウド科目を指定する").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub 製品を選ばずにビルドするとパッケージを作らない()
        LayOut(Date.UtcNow)
        Using form As New セットアップBuilder
            form.Show()
            Assert.Equal({"製品を選択してください"}, 応答しながら(Sub() Handler(form, "btnOK_Click")))
        End Using
        Assert.False(Directory.Exists(Path.Combine(Folder, "DalrorioProducts")) AndAlso Directory.GetDirectories(Path.Combine(Folder, "DalrorioProducts"), "MediaInstall*").Any)
    End Sub

    ''' <summary>
    ''' The template, saved with 追加, names the product and keeps the options; the batch applies it, builds and compresses its
    ''' package, signing once, and ends the batch mode.
    ''' </summary>
    <Fact>
    Public Sub 一括処理はチェックしたテンプレートのパッケージをビルドして圧縮する()
        LayOut(Date.UtcNow)
        Dim オプション = {"ck自動アップデート有効", "ck準自動", "ck仮想デスクトップ有効", "ckスクールIDを個別に登録する", "ck利用者による認証取消不可", "ckクラウド製品", "ckクラウド科目を指定する", "ck利用者自動登録有効"}
        Using form = Builder()
            Member(Of CheckBox)(form, "ckインストールする製品を指定する").Checked = True
            Member(Of ComboBox)(form, "cmbインストールする製品を指定する").SelectedValue = "9"
            For Each ck In オプション
                Member(Of CheckBox)(form, ck).Checked = True
            Next
            Member(Of TextBox)(form, "txtクラウド科目を指定する").Text = "K92"
            Answering(Sub() Handler(form, "btn追加_Click"), Input("pk27batch"))
        End Using
        Dim shown As List(Of String)
        Using form As New セットアップBuilder
            form.Show()
            shown = 応答しながら(Sub() Handler(form, "menuパッケージ一括処理_ビルド_Click"),
                           Sub(f)
                               Dim lv = Member(Of ListView)(f, "lvパッケージ一括処理")
                               For Each item As ListViewItem In lv.Items
                                   item.Checked = True
                               Next
                               Member(Of Button)(f, "OK").PerformClick()
                           End Sub)
        End Using
        Assert.Equal({"一括処理が終了しました"}, shown)
        Dim pkg = Directory.GetDirectories(Path.Combine(Folder, "DalrorioProducts"), "MediaInstall_*_9_pk27batch").Single
        Assert.True(File.Exists(pkg & ".zip"))
        Assert.False(セットアップBuilder.パッケージ一括ビルド)
        Assert.Equal("SetupSettings.ini,AutoUpdate.ini,AutomaticUserRegistration.ini,NonCancelableActivateByUser.ini,CloudProducts.ini,CloudSubjects.ini,VirtualDesktopEnabled.ini",
                     File.ReadAllText(Path.Combine(pkg, "FilesFromPackageToProgramFiles.ini")).Trim)
        Assert.Equal({"SemiAutoUpdate", "K92"}, {"AutoUpdate.ini", "CloudSubjects.ini"}.Select(Function(f) File.ReadAllText(Path.Combine(pkg, f)).Trim))
        Assert.True(CommonCode.DataContract非シリアル化(Of Dictionary(Of String, Boolean))(Path.Combine(pkg, "VirtualDesktopEnabled.ini"))("RegisterSchoolIDIndividually"))
    End Sub

    ''' <summary>A compression that fails reaches the caller, which would else take the archive as made.</summary>
    <Fact>
    Public Sub 圧縮に失敗すると呼び出し元に伝わる()
        Assert.ThrowsAny(Of Exception)(Sub() CommonCode.Zipファイル圧縮(Path.Combine(tmp, "ない"), Path.Combine(tmp, "ない.zip")))
    End Sub

    ''' <summary>An archive that can't be read reaches the caller (a judge counts it as not met), and the progress shown is closed.</summary>
    <Fact>
    Public Sub 展開に失敗すると呼び出し元に伝わりプログレスが閉じる()
        Directory.CreateDirectory(tmp)
        Dim 壊れ = Path.Combine(tmp, "壊れ.zip")
        File.WriteAllText(壊れ, "zip ではない")
        For Each 展開 In New Action(Of String, String, Boolean)() {AddressOf CommonCode.Zipファイル展開, AddressOf CommonCode.Zipファイル展開ByUTF8}
            Assert.ThrowsAny(Of Exception)(Sub() 展開(壊れ, Path.Combine(tmp, "展開先"), False))
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) TypeOf f Is プログレス AndAlso f.Visible)
        Next
    End Sub

    ''' <summary>A copy that goes on after errors does so in subfolders too: the file in use is told, the rest are copied.</summary>
    <Fact>
    Public Sub 続行するコピーはサブフォルダのファイルが失敗しても残りをコピーする()
        Dim 元 = Path.Combine(tmp, "元"), 先 = Path.Combine(tmp, "先")
        Directory.CreateDirectory(Path.Combine(元, "sub"))
        File.WriteAllText(Path.Combine(元, "sub", "a.txt"), "a")
        File.WriteAllText(Path.Combine(元, "sub", "b.txt"), "b")
        Using 使用中 As New FileStream(Path.Combine(元, "sub", "a.txt"), FileMode.Open, FileAccess.ReadWrite, FileShare.None) ' open in another program
            Assert.Single(Answering(Sub() CommonCode.フォルダをコピー(元, 先, True)))
        End Using
        Assert.Equal("b", File.ReadAllText(Path.Combine(先, "sub", "b.txt")))
    End Sub

    ''' <summary>The compression tool (the one kept in the registry) gets the file as one argument, as it is named.</summary>
    <Fact>
    Public Sub 圧縮ツールウィザードはファイル名をそのまま渡す()
        Directory.CreateDirectory(tmp)
        Dim exe = Path.Combine(tmp, "ExFreeze.exe"), args = Path.Combine(tmp, "args.txt")
        File.WriteAllText(exe, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > '" & args & "'" & vbLf)
        Process.Start("chmod", "+x """ & exe & """").WaitForExit()
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "圧縮ツール", exe)
        CommonCode.圧縮ツールウィザード(Path.Combine(tmp, "パッケージ 1.sed"))
        Assert.Equal({Path.Combine(tmp, "パッケージ 1.sed")}, File.ReadAllLines(args))
    End Sub

    <Fact>
    Public Sub デモがあるかチェックはデモのない問題を挙げる()
        LayOut(Date.UtcNow)
        File.WriteAllText(Path.Combine(Folder, "QuestionData", "K91.QuestionData.xml"),
            "<QuestionData xmlns=""http://schemas.datacontract.org/2004/07/WCFServiceWebRole1""><問題>" &
            "<問題><問題ID>1</問題ID><学習内容>文字入力</学習内容><科目ID>K91</科目ID></問題>" &
            "<問題><問題ID>2</問題ID><学習内容>表の作成</学習内容><科目ID>K91</科目ID></問題></問題></QuestionData>")
        Directory.CreateDirectory(Path.Combine(Folder, "Demo"))
        File.WriteAllText(Path.Combine(Folder, "Demo", "K91.1.mp4"), "")
        File.WriteAllText(Path.Combine(Folder, "Subjects.ini"), "<DataSetSubjects><科目tbl><科目ID>K91</科目ID></科目tbl></DataSetSubjects>")
        Dalrorio.科目c.バインド()
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
        Dim text As String = Nothing
        Using form As New frm_スタートメニュー(False)
            form.Show()
            Dim list = Member(Of ListView)(form, "myListView")
            list.SelectedItems.Clear()
            list.Items.Add("K91", "K91", 0).Selected = True
            応答しながら(Sub() Handler(form, "menuデモがあるかチェック_Click"),
                    Sub(f)
                        If Not TypeOf f Is テキストDisplay Then Exit Sub
                        text = Member(Of TextBox)(f, "txtテキスト").Text
                        f.Close()
                    End Sub)
        End Using
        Assert.Equal("K91" & vbTab & "2" & vbTab & "表の作成", text)
    End Sub

    ''' <summary>Windows Installer is a stand-in here: opening the MSI is refused, and the builder shows why.</summary>
    <Fact>
    Public Sub MSIビルダはWindowsInstallerの拒否を示す()
        Dim msi = Path.Combine(Folder, "pk27.msi")
        File.WriteAllText(msi, "")
        Using form As New MSIBuilder
            form.Show()
            Member(Of TextBox)(form, "txtMSI").Text = msi
            Member(Of TextBox)(form, "txtGet").Text = "Property?WHERE Property='ProductName'"
            Dim shown = 応答しながら(Sub() Handler(form, "btnGet_Click"))
            Assert.Equal({"Windows Installer is not available here"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub 複数のExcelワークブックを結合して保存する()
        LayOut(Date.UtcNow)
        Dim book = Path.Combine(Folder, "pk27.xlsx"), merged = Path.Combine(Folder, "pk27結合.xlsx")
        File.WriteAllText(book, "")
        File.Delete(merged)
        Using form As New frm_スタートメニュー(False)
            Dim shown = Answering(Sub() Handler(form, "menu複数のExcelワークブックを結合_Click"), FileName(book), FileName(merged))
            Assert.Equal({"Dalrorio|結合しました：" & vbCrLf & merged}, shown)
        End Using
        Assert.True(File.Exists(merged))
    End Sub

End Class
