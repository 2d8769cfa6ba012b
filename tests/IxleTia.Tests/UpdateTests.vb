Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.DalrorioCloudService

''' <summary>
''' The staff screen アップデートと同期 registers an update (its file as a blob), lists it against
''' this PC's sync times, changes, dry-runs and deletes it through the cloud-service replacement and the
''' blob server (services.sh); it opens the sync-time editor; the start menu's install menus hand on to
''' DorteRio beside the program. The forms' own handlers run.
''' </summary>
<Collection("ProductFolder")>
Public Class UpdateTests

    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)

    ''' <summary>S01 installed, U01 and C01 only in the master; the program and S01 last synced at 同期時刻.</summary>
    Private Shared Sub LayOut(ByVal 同期時刻 As Date)
        File.WriteAllText(Path.Combine(Folder, "Subjects.ini"), "<DataSetSubjects><科目tbl><科目ID>S01</科目ID></科目tbl></DataSetSubjects>")
        File.WriteAllText(Path.Combine(Folder, "SetupSettings.ini"), "<DataSetSetupSettings>" &
            "<科目マスター><科目ID>S01</科目ID><科目名>Windows</科目名></科目マスター>" &
            "<科目マスター><科目ID>U01</科目ID><科目名>Word</科目名></科目マスター>" &
            "<科目マスター><科目ID>C01</科目ID><科目名>Cloud</科目名></科目マスター></DataSetSetupSettings>")
        Dalrorio.科目マスターc.バインド()
        Dalrorio.科目c.バインド()
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.SyncTime))
        For Each name In {"Program", "S01"}
            CommonCode.DataContractシリアル化(Of Date?)(同期時刻, Dalrorio.GetPath(DalrorioPath.SyncTime) & "\" & name & ".SyncTime.xml")
        Next
    End Sub

    Private Shared Function サーバーのアップデート(ByVal ブロブ名 As String) As アップデート
        Return DalrorioCloud.Service.GetアップデートAll("dalrorio", "YOUR_PASSWORD", {""}).FirstOrDefault(Function(x) x.ブロブ名 = ブロブ名)
    End Function

    <Fact>
    Public Sub 追加した更新がクラウドとブロブに届き未同期と出て変更と疑似実行と削除ができる()
        LayOut(Date.UtcNow)
        Dim id = "upd" & Guid.NewGuid().ToString("N") & ".txt"
        Dim file = Path.Combine(Path.GetTempPath(), id)
        IO.File.WriteAllText(file, "new")
        Using form As New アップデートと同期
            form.Show()
            応答しながら(Sub() Handler(form, "menu追加_Click"),
                    Sub(f)
                        CType(Member(f, "txtファイル"), TextBox).Text = file
                        CType(Member(f, "txtブロブ名"), TextBox).Text = id
                        CType(Member(f, "ck自動アップデート"), CheckBox).Checked = True
                        CType(Member(f, "btnOK"), Button).PerformClick()
                    End Sub)
            Assert.True(サーバーのアップデート(id).自動アップデート)
            Assert.True(DalrorioCloud.BlobExists("programfiles", id))
            Dim list As ListView = Member(form, "lvアップデート")
            Dim row = list.Items.Cast(Of ListViewItem).Single(Function(x) x.SubItems(5).Text = id)
            Assert.Equal("未同期", row.SubItems(11).Text)

            row.Selected = True
            CType(Member(form, "txtアップデート概要"), TextBox).Text = "説明書を更新"
            Handler(form, "btn更新_Click")
            Assert.Equal("説明書を更新", サーバーのアップデート(id).アップデート概要)

            ' The dry run selects what a sync would bring: the update is newer than this PC's sync time.
            Dim shown = 応答しながら(Sub() Handler(form, "menu同期_疑似実行_アップデート_Click"))
            Dim 選択 = list.SelectedItems.Cast(Of ListViewItem).Single(Function(x) x.SubItems(5).Text = id)
            Assert.Contains(選択.Text, shown.Single)

            list.SelectedItems.Clear()
            選択.Selected = True
            応答しながら(Sub() Handler(form, "menu削除_Click"))
            Assert.Null(サーバーのアップデート(id))
        End Using
    End Sub

    <Fact>
    Public Sub 同期時刻でプログラムと科目のこのPCの同期時刻が出る()
        Dim t0 = New Date(2024, 4, 1, 9, 0, 0, DateTimeKind.Utc)
        LayOut(t0)
        Dim rows As String() = Nothing
        Using form As New アップデートと同期
            form.Show()
            応答しながら(Sub() Handler(form, "menu同期時刻_Click"),
                    Sub(f)
                        rows = CType(Member(f, "lv同期時刻"), ListView).Items.Cast(Of ListViewItem).Select(Function(x) x.Text & " " & x.SubItems(2).Text).ToArray
                        f.Close()
                    End Sub)
        End Using
        Assert.Equal({"program " & t0.ToLocalTime, "S01 " & t0.ToLocalTime}, rows)
    End Sub

    ''' <summary>DorteRio (beside the program, as installed) writes Subjects.ini next to itself; HKLM goes to a folder of the test's own.</summary>
    <Fact>
    Public Sub スタートメニューのインストールとアンインストールはDorteRioに引き継ぐ()
        LayOut(Date.MaxValue.AddDays(-1)) ' nothing is newer: the update after the install finds none
        Dim bin = Path.GetDirectoryName(GetType(UpdateTests).Assembly.Location)
        IO.File.Copy(Path.Combine(bin, "..", "..", "..", "..", "..", "001_DorteRio", "src", "bin", "Debug", "net48", "DorteRio.exe"), Path.Combine(Folder, "DorteRio.exe"), True)
        Dim registry = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "UpdateTestsReg" & Guid.NewGuid().ToString("N")))
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
        Dim 科目 = Function(id As String) Dalrorio.科目c.FindBy科目ID(id)
        Try
            Using form As New frm_スタートメニュー(False)
                form.Show()
                Dim list As ListView = Member(form, "myListView")
                Dim 選ぶ = Sub(id As String)
                             list.SelectedItems.Clear()
                             If Not list.Items.ContainsKey(id) Then list.Items.Add(id, id, 0)
                             list.Items(id).Selected = True
                         End Sub

                選ぶ("U01")
                Dim shown = 応答しながら(Sub() Handler(form, "menuインストールする_Click"))
                Assert.False(科目("U01").クラウド)
                Assert.Equal({CommonCode.GetResourceString("r161122162832650", "IxleTia.LocalizeResourceString")}, shown)

                選ぶ("C01")
                Handler(form, "menuコンテンツをインストール_Click")
                Assert.True(科目("C01").クラウド)

                ' Cloud content only: a subject installed as local is refused.
                選ぶ("U01")
                shown = 応答しながら(Sub() Handler(form, "menuコンテンツをアンインストール_Click"))
                Assert.Equal({"アンインストールするクラウド科目を選択してください"}, shown)
                Assert.NotNull(科目("U01"))

                Handler(form, "menuアンインストールする_Click")
                Assert.Null(科目("U01"))
                Assert.NotNull(科目("C01"))
            End Using
        Finally
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", registry)
        End Try
    End Sub

    ''' <summary>
    ''' An update of the updater: ValraDex.exe, its config and ValraDex.xml (the build's documentation file) go up through
    ''' プログラムをアップロード; the download アップデートを実行 makes before it starts ValraDex brings all three back into the
    ''' program folder through DorteRio (FileCopy2). The rest, ValraDex started and this program ended, is left out.
    ''' </summary>
    <Fact>
    Public Sub アップデートシステムのアップロードとダウンロードにValraDex_xmlが入る()
        LayOut(Date.UtcNow.AddMinutes(-1))
        Dim root = Path.Combine(Path.GetDirectoryName(GetType(UpdateTests).Assembly.Location), "..", "..", "..", "..", "..")
        Dim bin = Path.Combine(root, "004_ValraDex", "src", "bin", "Debug", "net48")
        Dim updater = {"ValraDex.exe", "ValraDex.exe.config", "ValraDex.xml"}
        For Each f In updater
            IO.File.Copy(Path.Combine(bin, f), Path.Combine(Folder, f), True)
        Next
        IO.File.Copy(Path.Combine(root, "001_DorteRio", "src", "bin", "Debug", "net48", "DorteRio.exe"), Path.Combine(Folder, "DorteRio.exe"), True)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
        Using form As New frm_スタートメニュー(False)
            Answering(Sub() Handler(form, "menuプログラムをアップロード_Click"),
                      Sub(f)
                          For Each item As ListViewItem In Member(Of ListView)(f, "listリスト").Items
                              item.Selected = updater.Contains(item.SubItems(1).Text)
                          Next
                          Member(Of Button)(f, "OK_Button").PerformClick()
                      End Sub, Input("アップデートシステム"))
        End Using
        Dim updates = updater.Select(Function(x) サーバーのアップデート(x)).ToArray
        Try
            Assert.All(updates, Sub(x) Assert.Equal("アップデートシステム", x.アップデート概要))
            Assert.Contains(DalrorioCloud.UpdateCheck(True).Result, Function(x) x.ブロブ名 = "ValraDex.exe")
            IO.File.Delete(Path.Combine(Folder, "ValraDex.xml"))
            Assert.True(GetType(DalrorioCloud).GetMethod("アップデートシステムをダウンロード", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing))
            Assert.Equal(IO.File.ReadAllText(Path.Combine(bin, "ValraDex.xml")), IO.File.ReadAllText(Path.Combine(Folder, "ValraDex.xml")))
        Finally
            DalrorioCloud.Service.DeleteRangeアップデート("dalrorio", "YOUR_PASSWORD", updates.Where(Function(x) x IsNot Nothing).ToArray)
        End Try
    End Sub

End Class
