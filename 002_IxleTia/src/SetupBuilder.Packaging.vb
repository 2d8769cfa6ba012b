Imports System.IO
Imports Ionic.Zip

''' <summary>
''' The setup builder's work: a package folder DalrorioProducts\&lt;フォルダ名&gt; that ValraDex installs from
''' (InstallSettings.xml with the builder's settings, ProgramFiles.zip, CommonData.zip, LearningItems.zip,
''' Program.SyncTime.xml, the updater's files, SetupSettings.ini with the chosen product first, each subject's
''' data, the option files and FilesFromPackageToProgramFiles.ini naming those the program reads), made from
''' this program folder. A subject's data (&lt;科目ID&gt;.QuestionData.xml, .SyncTime.xml and one zip per content
''' folder) is built into the subject-data folder (SubjectData of the development folder, else
''' DalrorioProducts\SubjectData) and copied from there into packages; a subject not built yet is built first.
''' Packages are compressed to &lt;フォルダ名&gt;.zip, uploaded to a blob container (the upload destinations of
''' cmbテンプレート_アップロード) and registered as DL files of their product.
''' </summary>
Partial Public Class セットアップBuilder

    ''' <summary>The content folders whose files &lt;科目ID&gt;.* (and folder &lt;科目ID&gt;\) go into &lt;科目ID&gt;.&lt;名前&gt;.zip, with the encoding ValraDex extracts it with.</summary>
    Private Shared ReadOnly 科目データのフォルダ As (名前 As String, 場所 As DalrorioPath, UTF8 As Boolean)() = {
        ("Demo", DalrorioPath.Demo, False), ("Guide", DalrorioPath.Guide, True), ("Resource", DalrorioPath.Resource, True),
        ("ResourceCorrect", DalrorioPath.ResourceCorrect, True), ("Simulation", DalrorioPath.Simulation, False),
        ("CompletionExample", DalrorioPath.CompletionExample, False), ("Instruction", DalrorioPath.Instruction, True)}

    ''' <summary>The updater and the DLLs it runs with: JalteLio refreshes them from the package, a service pack runs them.</summary>
    Private Shared ReadOnly アップデータのファイル As String() = {"ValraDex.exe", "ValraDex.exe.config", "ValraDex.xml", "Ionic.Zip.dll", "DotNetZip.dll",
        "Microsoft.WindowsAzure.StorageClient.dll", "Microsoft.WindowsAzure.Storage.dll", "Microsoft.Azure.KeyVault.Core.dll", "Newtonsoft.Json.dll"}

    Private Const アップロード先レジストリ名 As String = "セットアップビルダアップロード先"

#Region "フォーム"

    Private Sub セットアップBuilder_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)

        schools = If(New ServiceClientRun().RunFunc(Of psService.スクール())(AddressOf psApp.Service.GetSchools, "スクール情報をダウンロードしています"), {})

        lv製品_ビルド()
        lv製品_バインド()
        lv科目_ビルド()
        cmb配置する製品を指定する_バインド()
        cmbインストールする製品を指定する_バインド()
        cmb登録するスクールID_バインド()
        cmb利用者自動登録スクールID_バインド()
        cmbスタートアップスキルチェック科目_バインド()
        cmb利用者識別区分_バインド()
        cmbテンプレート_アップロード_バインド()
        ' Last: choosing the template applies it to the controls bound above.
        cmbテンプレート_バインド("")
    End Sub

    Private Sub cmbテンプレート_バインド(ByVal 選択 As String)
        Dim datsource As New List(Of KeyValuePair(Of String, String)) From {New KeyValuePair(Of String, String)("== テンプレートを選択してください ==", "")}
        For Each file In Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.SetupBuilderTemplates, "")).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x)
            datsource.Add(New KeyValuePair(Of String, String)(file, file))
        Next
        cmbテンプレート.DataSource = datsource
        cmbテンプレート.DisplayMember = "Key"
        cmbテンプレート.ValueMember = "Value"
        cmbテンプレート.SelectedIndex = Math.Max(0, datsource.FindIndex(Function(x) x.Value = 選択))
    End Sub

    Private Sub cmbテンプレート_アップロード_バインド()
        cmbテンプレート_アップロード.Items.Clear()
        cmbテンプレート_アップロード.Items.AddRange(アップロード先.ToArray)
    End Sub

    ''' <summary>The blob containers packages are uploaded to (HKCU Staff, comma-joined).</summary>
    Private Property アップロード先 As List(Of String)
        Get
            Dim st As String = CStr(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, アップロード先レジストリ名, ""))
            Return If(st = "", New List(Of String), st.Split(","c).ToList)
        End Get
        Set(value As List(Of String))
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, アップロード先レジストリ名, String.Join(",", value))
        End Set
    End Property

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            Dim p = パッケージをビルド(GetInstallType(), False)
            If ckパッケージを圧縮する.Checked Then パッケージを圧縮(p)
            MsgBox("パッケージをビルドしました：" & vbCrLf & p)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub lv製品_DoubleClick(sender As Object, e As EventArgs) Handles lv製品.DoubleClick
        btnOK_Click(sender, e)
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        Context表示(Contextツール, btnツール)
    End Sub

    Private Sub ck自動アップデート有効_CheckedChanged(sender As Object, e As EventArgs) Handles ck自動アップデート有効.CheckedChanged
        ck準自動.Enabled = ck自動アップデート有効.Checked
        If Not ck自動アップデート有効.Checked Then ck準自動.Checked = False
    End Sub

    ''' <summary>Cloud subjects are named for a cloud product.</summary>
    Private Sub ckクラウド製品_CheckedChanged(sender As Object, e As EventArgs) Handles ckクラウド製品.CheckedChanged
        ckクラウド科目を指定する.Enabled = ckクラウド製品.Checked
        If Not ckクラウド製品.Checked Then ckクラウド科目を指定する.Checked = False
    End Sub

    Private Sub ckクラウド科目を指定する_CheckedChanged(sender As Object, e As EventArgs) Handles ckクラウド科目を指定する.CheckedChanged
        txtクラウド科目を指定する.Enabled = ckクラウド科目を指定する.Checked
        btnクラウド科目を指定する.Enabled = ckクラウド科目を指定する.Checked
    End Sub

    ''' <summary>The cloud subjects are checked in the subject master; their IDs go into the text box.</summary>
    Private Sub btnクラウド科目を指定する_Click(sender As Object, e As EventArgs) Handles btnクラウド科目を指定する.Click
        Dim ids = txtクラウド科目を指定する.Text.Split(","c)
        Dim f As New チェックボックスリストSelecter With {.Text = "クラウド科目を指定してください"}
        For Each k As 科目マスター In Dalrorio.科目マスターc
            f.CheckedListBox1.Items.Add(k.科目ID & "：" & k.科目名, ids.Contains(k.科目ID))
        Next
        If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        txtクラウド科目を指定する.Text = String.Join(",", f.CheckedListBox1.CheckedItems.Cast(Of String).Select(Function(x) x.Split("："c)(0)))
    End Sub

#End Region
#Region "テンプレート"

    ''' <summary>The settings of the controls under the keys テンプレート適用 reads (a template's and the package's InstallSettings.xml).</summary>
    Private Function 設定を取得() As Dictionary(Of String, String)
        Dim v = Function(o As Object) If(o Is Nothing, "", CStr(o))
        Return New Dictionary(Of String, String) From {
            {"InstallType", cmbインストールタイプ.Text}, {"Bikou", txt備考.Text}, {"Culture", cmbカルチャ.Text},
            {"InstallWithProduct", ckインストールする製品を指定する.Checked.ToString}, {"InstallWithProductID", v(cmbインストールする製品を指定する.SelectedValue)},
            {"DeployWithInstallProduct", ck配置する製品を指定する.Checked.ToString}, {"DeployWithInstallProductID", v(cmb配置する製品を指定する.SelectedValue)},
            {"EnablePremiumSystem", ckプレミアムシステム有効.Checked.ToString}, {"CanNotInvalidatePremiumSystem", ckプレミアムシステムの無効化を禁ずる.Checked.ToString},
            {"RegisterSchoolID", ckスクールIDを登録する.Checked.ToString}, {"SchoolIDToRegister", v(cmb登録するスクールID.SelectedValue)},
            {"OfflineAct", ckオフライン認証.Checked.ToString}, {"OfficeVersionConstraint", ckOfficeのバージョン制約.Checked.ToString},
            {"NotPSLock", ckプレミアムシステム専用ロックをしない.Checked.ToString}, {"StartUpSkillCheck", ckスタートアップスキルチェック有効.Checked.ToString},
            {"StartUpSkillCheckSubjectID", v(cmbスタートアップスキルチェック科目.SelectedValue)}, {"StartUpSkillCheckForUnivcoop", ckスタートアップスキルチェック大学生協専用.Checked.ToString},
            {"ResourceCorrect", ck正解を含める.Checked.ToString}, {"ResearchAndDevelopment", ck研究開発有効.Checked.ToString},
            {"AutoUpdate", ck自動アップデート有効.Checked.ToString}, {"NotDisplayLicenseActivation", ckライセンス認証を表示しない有効.Checked.ToString},
            {"NotDisplayLicenseActivationURL", txtライセンス認証を表示しない有効URL.Text}, {"SuperAdministrator", ckスーパー管理者有効.Checked.ToString},
            {"SuperAdministratorInfo", txtスーパー管理者情報.Text}, {"EnableActivatedSubjects", ck認証済科目有効.Checked.ToString},
            {"ActivatedSubjectsID", txt認証済科目.Text}, {"EnableUserIdentification", ck利用者識別有効.Checked.ToString},
            {"UserIdentificationType", v(cmb利用者識別区分.SelectedValue)}, {"TemplateUpload", v(cmbテンプレート_アップロード.SelectedItem)},
            {"SemiAutoUpdate", ck準自動.Checked.ToString}, {"VirtualDesktopEnabled", ck仮想デスクトップ有効.Checked.ToString},
            {"RegisterSchoolIDIndividually", ckスクールIDを個別に登録する.Checked.ToString}, {"NonCancelableActivateByUser", ck利用者による認証取消不可.Checked.ToString},
            {"CloudProducts", ckクラウド製品.Checked.ToString}, {"CloudSubjects", ckクラウド科目を指定する.Checked.ToString}, {"CloudSubjectsID", txtクラウド科目を指定する.Text},
            {"AutomaticUserRegistration", ck利用者自動登録有効.Checked.ToString}, {"AutomaticUserRegistrationSchoolID", v(cmb利用者自動登録スクールID.SelectedValue)}}
    End Function

    Private ReadOnly Property 選択したテンプレート As String
        Get
            Return If(cmbテンプレート.SelectedItem Is Nothing, "", CStr(cmbテンプレート.SelectedItem.value))
        End Get
    End Property

    Private Function テンプレートのパス(ByVal 名前 As String) As String
        Return Dalrorio.GetPath(DalrorioPath.SetupBuilderTemplates, "") & "\" & 名前
    End Function

    ''' <summary>Saves the current settings as a new template, under a name not used yet.</summary>
    Private Sub btn追加_Click(sender As Object, e As EventArgs) Handles btn追加.Click
        Dim 名前 As String = InputBox("テンプレート名を入力してください")
        If 名前 = "" Then Exit Sub
        If File.Exists(テンプレートのパス(名前)) Then
            MsgBox("既にこの名前は登録されています")
            Exit Sub
        End If
        DataContractシリアル化(設定を取得(), テンプレートのパス(名前))
        cmbテンプレート_バインド(名前)
    End Sub

    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        Dim 名前 = 選択したテンプレート
        If 名前 = "" Then
            MsgBox("テンプレートを選択してください")
            Exit Sub
        End If
        If MsgBox("テンプレートを更新しますか？：" & 名前, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        DataContractシリアル化(設定を取得(), テンプレートのパス(名前))
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Dim 名前 = 選択したテンプレート
        If 名前 = "" Then
            MsgBox("テンプレートを選択してください")
            Exit Sub
        End If
        If MsgBox("テンプレートを削除しますか？：" & 名前, MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        File.Delete(テンプレートのパス(名前))
        cmbテンプレート_バインド("")
    End Sub

    Private Sub menuテンプレートを出力_Click(sender As Object, e As EventArgs) Handles menuテンプレートを出力.Click
        Dim f As New セットアップテンプレート
        f.ShowDialog(Me)
    End Sub

#End Region
#Region "パッケージ"

    ''' <summary>The product the package installs: the deployed one for Deployment, the chosen one, else the one selected in the list.</summary>
    Private Function 対象製品() As 製品マスター
        Dim 選択値 = Function(cmb As ComboBox) If(cmb.SelectedIndex > 0, Dalrorio.製品マスターc.FindBy製品ID(CInt(cmb.SelectedValue)), Nothing)
        If GetInstallType() = InstallType.Deployment Then
            Return If(ck配置する製品を指定する.Checked, 選択値(cmb配置する製品を指定する), Nothing)
        ElseIf ckインストールする製品を指定する.Checked Then
            Return 選択値(cmbインストールする製品を指定する)
        ElseIf lv製品.SelectedItems.Count > 0 Then
            Return Dalrorio.製品マスターc.FindBy製品ID(CInt(lv製品.SelectedItems(0).Text))
        End If
        Return Nothing
    End Function

    Private Function 製品を取得() As 製品マスター
        Dim 製品 = 対象製品()
        If 製品 Is Nothing Then Throw New Exception("製品を選択してください")
        Return 製品
    End Function

    ''' <summary>The package folder of the settings shown: a service pack (緊急 = program only) is named as one.</summary>
    Private Function パッケージのパス(Optional ByVal サービスパック As Boolean = False, Optional ByVal 緊急 As Boolean = False) As String
        Dim 名前 = txtフォルダ名.Text
        If サービスパック Then
            Dim 製品 = 製品を取得()
            名前 = SetupBuilder.GetPackageName(InstallType.ServicePack, Dalrorio.ProgramVersion, CStr(製品.製品ID), 製品.Filename, txt備考.Text, 選択したテンプレート) & If(緊急, "_緊急アップデート", "")
        End If
        If 名前 = "" Then Throw New Exception("フォルダ名を指定してください")
        Return Dalrorio.GetPath(DalrorioPath.DalrorioProducts, "") & "\" & 名前
    End Function

    ''' <summary>
    ''' Builds the package of the settings shown and returns its folder. プログラムのみ leaves the subjects out
    ''' (ValraDex then updates only the program).
    ''' </summary>
    Private Function パッケージをビルド(ByVal インストールタイプ As InstallType, ByVal プログラムのみ As Boolean) As String
        Dim 製品 = 製品を取得()
        Dim p = パッケージのパス(インストールタイプ = InstallType.ServicePack, プログラムのみ)
        Dim w As New WaitingForm("パッケージをビルドしています：" & vbCrLf & Path.GetFileName(p))
        w.Show()
        w.Refresh()
        Try
            CommonCode.フォルダを根こそぎ削除(p)
            Directory.CreateDirectory(p)

            Dim 設定 = 設定を取得()
            設定("InstallType") = インストールタイプ.ToString
            DataContractシリアル化(設定, p & "\InstallSettings.xml")

            プログラムをパッケージへ(p)

            If Not プログラムのみ Then
                For Each 科目ID In 製品.科目ID.Where(Function(x) x <> "")
                    科目データをパッケージへ(科目ID, p)
                Next
            End If

            SetupSettingsを書き込む(製品, p & "\SetupSettings.ini")
            オプションを書き込む(製品, p)

            ' The installer of the package's culture, where InstallShield has built it.
            存在すればコピー(Dalrorio.GetPath(If(cmbカルチャ.Text = "zh-TW", DalrorioPath.DalrorioBuilder_msi_TW, DalrorioPath.DalrorioBuilder_msi), ""), p & "\DalrorioBuilder.msi")

            If インストールタイプ = InstallType.ServicePack AndAlso Not プログラムのみ Then
                ' The files a service pack deletes (the SP専用 updates of its subjects).
                Dim updates = New ServiceClientRun().RunFunc1(Of String(), DalrorioCloudService.アップデート())(AddressOf DalrorioCloud.Service.GetアップデートAll, 製品.科目ID, "アップデートをダウンロードしています")
                DataContractシリアル化(If(updates, {}), p & "\UpdateList.xml")
            End If
        Finally
            w.Close()
        End Try
        Return p
    End Function

    ''' <summary>
    ''' The program files (*.exe, *.dll, *.exe.config and &lt;lang&gt;\Dalrorio.resources.dll) go into ProgramFiles.zip,
    ''' the updater's files beside it; executables are signed once per batch (FilesIntoPackage).
    ''' </summary>
    Private Sub プログラムをパッケージへ(ByVal p As String)
        Dim 場所 = DalrorioCloud.GetLocalFolderByContainerType(DalrorioCloudContainerType.programfiles)
        Dim 署名する = Function(f As String) f.EndsWith(".exe") OrElse f.EndsWith(".dll")
        Dim files As New FilesIntoPackage
        For Each f In Directory.GetFiles(場所).Where(Function(x) x.EndsWith(".exe") OrElse x.EndsWith(".dll") OrElse x.EndsWith(".exe.config"))
            If アップデータのファイル.Contains(Path.GetFileName(f)) AndAlso Path.GetFileName(f).StartsWith("ValraDex") Then Continue For
            files.Add(New FileIntoPackage With {.SourceFile = f, .DirectryInPackage = "ProgramFiles", .IsSign = 署名する(f)})
        Next
        For Each f In Directory.GetFiles(場所, "Dalrorio.resources.dll", SearchOption.AllDirectories)
            files.Add(New FileIntoPackage With {.SourceFile = f, .DirectryInPackage = "ProgramFiles\" & Path.GetFileName(Path.GetDirectoryName(f)), .IsSign = True})
        Next
        For Each ファイル名 In アップデータのファイル.Where(Function(x) File.Exists(場所 & "\" & x))
            files.Add(New FileIntoPackage With {.SourceFile = 場所 & "\" & ファイル名, .DirectryInPackage = "", .IsSign = 署名する(ファイル名)})
        Next
        files.Sign()
        files.CopyFromSourceToPackage(p)
        If Directory.Exists(p & "\ProgramFiles") Then
            Zipファイル圧縮(p & "\ProgramFiles", p & "\ProgramFiles.zip")
            CommonCode.フォルダを根こそぎ削除(p & "\ProgramFiles")
        End If
        存在すればコピー(Dalrorio.GetPath(DalrorioPath.SyncTime, "") & "\Program.SyncTime.xml", p & "\Program.SyncTime.xml")
        If Directory.Exists(Dalrorio.GetPath(DalrorioPath.CommonData, "")) Then Zipファイル圧縮(Dalrorio.GetPath(DalrorioPath.CommonData, ""), p & "\CommonData.zip")
        If Directory.Exists(Dalrorio.GetPath(DalrorioPath.LearningItems, "")) Then Zipファイル圧縮(Dalrorio.GetPath(DalrorioPath.LearningItems, ""), p & "\LearningItems.zip")
    End Sub

    ''' <summary>SetupSettings.ini of this program with the product first: ValraDex installs the first product.</summary>
    Private Shared Sub SetupSettingsを書き込む(ByVal 製品 As 製品マスター, ByVal パス As String)
        Dim doc = XDocument.Load(科目マスターc.SetupSettingsPath)
        Dim 行 = doc.Root.Elements("製品マスター").First(Function(x) CStr(x.Element("製品ID")) = CStr(製品.製品ID))
        行.Remove()
        doc.Root.AddFirst(行)
        doc.Save(パス)
    End Sub

    ''' <summary>
    ''' The option files: EnablePremiumSystem.ini for ValraDex, the others listed in FilesFromPackageToProgramFiles.ini
    ''' (with SetupSettings.ini) so that ValraDex copies them into the program folder, where the program reads them.
    ''' Pre-activated subjects are kept in InstallSettings.xml only: no file makes a subject count as activated.
    ''' </summary>
    Private Sub オプションを書き込む(ByVal 製品 As 製品マスター, ByVal p As String)
        Dim 一覧 As New List(Of String) From {"SetupSettings.ini"}
        Dim 書く = Sub(名前 As String, 内容 As String)
                     テキストファイルに書き込み(内容, p & "\" & 名前)
                     一覧.Add(名前)
                 End Sub
        If ckプレミアムシステム有効.Checked Then テキストファイルに書き込み("", p & "\EnablePremiumSystem.ini")
        If ckプレミアムシステムの無効化を禁ずる.Checked Then 書く("CanNotInvalidatePremiumSystem.ini", "")
        If ckスクールIDを登録する.Checked Then 書く("RegisterSchoolID.ini", CStr(cmb登録するスクールID.SelectedValue))
        If ckオフライン認証.Checked Then 書く("OfflineActSettings.ini", CStr(製品.製品ID))
        If ckOfficeのバージョン制約.Checked Then 書く("OfficeVersionConstraint.ini", "")
        If ckスタートアップスキルチェック有効.Checked Then 書く("StartUpSkillCheck.ini", CStr(cmbスタートアップスキルチェック科目.SelectedValue) & "," & ckスタートアップスキルチェック大学生協専用.Checked.ToString)
        If ck研究開発有効.Checked Then 書く("ResearchAndDevelopment.ini", "")
        If ck自動アップデート有効.Checked Then 書く("AutoUpdate.ini", If(ck準自動.Checked, "SemiAutoUpdate", "AutoUpdate"))
        If ckライセンス認証を表示しない有効.Checked Then 書く("NotDisplayLicenseActivation.ini", txtライセンス認証を表示しない有効URL.Text)
        If ck利用者識別有効.Checked Then 書く("UserIdentificationType.ini", CStr(cmb利用者識別区分.SelectedValue))
        If ck利用者自動登録有効.Checked Then 書く("AutomaticUserRegistration.ini", CStr(cmb利用者自動登録スクールID.SelectedValue))
        If ck利用者による認証取消不可.Checked Then 書く("NonCancelableActivateByUser.ini", "")
        If ckクラウド製品.Checked Then 書く("CloudProducts.ini", "")
        If ckクラウド科目を指定する.Checked Then 書く("CloudSubjects.ini", txtクラウド科目を指定する.Text)
        If GetInstallType() = InstallType.Deployment Then 書く("Deployment.ini", "")
        If ck仮想デスクトップ有効.Checked Then
            DataContractシリアル化(New Dictionary(Of String, Boolean) From {{"RegisterSchoolIDIndividually", ckスクールIDを個別に登録する.Checked}}, p & "\VirtualDesktopEnabled.ini")
            一覧.Add("VirtualDesktopEnabled.ini")
        End If
        テキストファイルに書き込み(String.Join(",", 一覧), p & "\FilesFromPackageToProgramFiles.ini")
    End Sub

    ''' <summary>Zips the package folder into &lt;フォルダ&gt;.zip beside it.</summary>
    Private Sub パッケージを圧縮(ByVal p As String)
        If Not Directory.Exists(p) Then Throw New Exception("パッケージがありません：" & p)
        If File.Exists(p & ".zip") Then File.Delete(p & ".zip")
        Zipファイル圧縮(p, p & ".zip")
    End Sub

    Private ReadOnly Property 選択したアップロード先 As String
        Get
            Return If(cmbテンプレート_アップロード.SelectedItem Is Nothing, "", CStr(cmbテンプレート_アップロード.SelectedItem))
        End Get
    End Property

    ''' <summary>Uploads &lt;フォルダ&gt;.zip to the chosen container; llblAddress shows where it can be downloaded.</summary>
    Private Sub パッケージをアップロード(ByVal p As String)
        If 選択したアップロード先 = "" Then Throw New Exception("アップロード先を選択してください")
        If Not File.Exists(p & ".zip") Then Throw New Exception("圧縮したパッケージがありません：" & p & ".zip")
        Dim w As New WaitingForm(選択したアップロード先 & "をアップロードしています：" & vbCrLf & Path.GetFileName(p) & ".zip")
        w.Show()
        w.Refresh()
        Try
            DalrorioCloud.UploadFileToBlob(選択したアップロード先, Path.GetFileName(p) & ".zip", p & ".zip")
        Finally
            w.Close()
        End Try
        llblAddress.Text = DalrorioCloud.DalrorioStorageUrl & 選択したアップロード先 & "/" & Path.GetFileName(p) & ".zip"
    End Sub

    ''' <summary>Registers the uploaded package as a DL file of its product (once).</summary>
    Private Sub DLファイルに追加(ByVal p As String)
        Dim 製品 = 製品を取得()
        Dim 名前 = Path.GetFileName(p) & ".zip"
        If 選択したアップロード先 = "" OrElse Not DalrorioCloud.BlobExists(選択したアップロード先, 名前) Then Throw New Exception("パッケージをアップロードしてください：" & 名前)
        Dim scr As New ServiceClientRun
        Dim DLファイル = If(scr.RunFunc(Of DalrorioCloudService.DLファイル())(AddressOf DalrorioCloud.Service.GetDLファイル, "DLファイルをダウンロードしています"), {})
        If DLファイル.Any(Function(x) x.DLファイル名 = 名前 AndAlso x.製品ID = 製品.製品ID) Then Exit Sub
        scr.RunFunc1(Of DalrorioCloudService.DLファイル, DalrorioCloudService.DLファイル)(AddressOf DalrorioCloud.Service.AddDLファイル,
            New DalrorioCloudService.DLファイル With {.DLファイル名 = 名前, .製品ID = 製品.製品ID}, "DLファイルを登録しています")
    End Sub

    ''' <summary>Runs one step on the package of the settings shown; an error is shown, not thrown.</summary>
    Private Sub 実行(ByVal 処理 As Action, ByVal 完了 As String)
        Try
            処理()
            MsgBox(完了)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub menuパッケージを圧縮_Click(sender As Object, e As EventArgs) Handles menuパッケージを圧縮.Click
        実行(Sub() パッケージを圧縮(パッケージのパス()), "パッケージを圧縮しました")
    End Sub

    Private Sub menuパッケージをアップロード_Click(sender As Object, e As EventArgs) Handles menuパッケージをアップロード.Click, btnアップロード_アップロード.Click
        実行(Sub() パッケージをアップロード(パッケージのパス()), "パッケージをアップロードしました")
    End Sub

    Private Sub llblDLFiles_Click(sender As Object, e As EventArgs) Handles llblDLFiles.Click
        実行(Sub() DLファイルに追加(パッケージのパス()), "DLファイルに追加しました")
    End Sub

    ''' <summary>The address of the uploaded package goes to the clipboard.</summary>
    Private Sub llblAddress_Click(sender As Object, e As EventArgs) Handles llblAddress.Click
        If Not llblAddress.Text.StartsWith(DalrorioCloud.DalrorioStorageUrl) Then Exit Sub
        クリップボードにコピー(llblAddress.Text)
        MsgBox("アドレスをコピーしました：" & vbCrLf & llblAddress.Text)
    End Sub

    Private Sub menuパッケージフォルダを開く_Click(sender As Object, e As EventArgs) Handles menuパッケージフォルダを開く.Click
        Try
            Dim p = パッケージのパス()
            Process.Start(If(Directory.Exists(p), p, Dalrorio.GetPath(DalrorioPath.DalrorioProducts, "")))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub menuサービスパックをビルド_Click(sender As Object, e As EventArgs) Handles menuサービスパックをビルド.Click
        実行(Sub() パッケージをビルド(InstallType.ServicePack, False), "サービスパックをビルドしました")
    End Sub

    ''' <summary>A service pack of the program alone.</summary>
    Private Sub menu緊急アップデートをビルド_Click(sender As Object, e As EventArgs) Handles menu緊急アップデートをビルド.Click
        実行(Sub() パッケージをビルド(InstallType.ServicePack, True), "緊急アップデートをビルドしました")
    End Sub

    ''' <summary>The upload destinations (blob containers) of the list.</summary>
    Private Sub btn追加_アップロード_Click(sender As Object, e As EventArgs) Handles btn追加_アップロード.Click
        Dim 名前 As String = InputBox("アップロード先（コンテナ名）を入力してください")
        If 名前 = "" Then Exit Sub
        Dim list = アップロード先
        If Not list.Contains(名前) Then list.Add(名前)
        アップロード先 = list
        cmbテンプレート_アップロード_バインド()
        cmbテンプレート_アップロード.SelectedItem = 名前
    End Sub

    Private Sub btn削除_アップロード_Click(sender As Object, e As EventArgs) Handles btn削除_アップロード.Click
        If 選択したアップロード先 = "" Then
            MsgBox("アップロード先を選択してください")
            Exit Sub
        End If
        アップロード先 = アップロード先.Where(Function(x) x <> 選択したアップロード先).ToList
        cmbテンプレート_アップロード_バインド()
    End Sub

    ''' <summary>The DL files of every product; those selected are deleted.</summary>
    Private Sub menuDLファイル_Click(sender As Object, e As EventArgs) Handles menuDLファイル.Click
        Dim scr As New ServiceClientRun
        Dim DLファイル = If(scr.RunFunc(Of DalrorioCloudService.DLファイル())(AddressOf DalrorioCloud.Service.GetDLファイル, "DLファイルをダウンロードしています"), {})
        Dim f As New リストSelecter With {.Text = "DLファイル"}
        f.lblMsg.Text = "削除するDLファイルを選択してください（複数選択可）"
        f.listリスト.MultiSelect = True
        f.listリスト.Columns.Add("DLファイル名", 300)
        f.listリスト.Columns.Add("製品ID", 60)
        f.listリスト.Columns.Add("製品名", 200)
        For Each d In DLファイル
            Dim 製品 = Dalrorio.製品マスターc.FindBy製品ID(d.製品ID)
            f.listリスト.Items.Add(New ListViewItem({d.DLファイル名, CStr(d.製品ID), If(製品 Is Nothing, "", 製品.製品名)}) With {.Tag = d})
        Next
        If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        For Each item As ListViewItem In f.listリスト.SelectedItems
            scr.RunSub1(Of DalrorioCloudService.DLファイル)(AddressOf DalrorioCloud.Service.DeleteDLファイル, CType(item.Tag, DalrorioCloudService.DLファイル), "DLファイルを削除しています")
        Next
    End Sub

#End Region
#Region "パッケージ一括処理"

    ''' <summary>
    ''' The templates checked in パッケージ一括処理, each listed with the package folder it builds (the online shop's:
    ''' those with an upload destination); empty when cancelled.
    ''' </summary>
    Private Function 一括処理するテンプレート(ByVal オンラインショップ As Boolean) As String()
        Dim 元 = 選択したテンプレート
        Dim kv As New List(Of KeyValuePair(Of String, String))
        For Each item As KeyValuePair(Of String, String) In CType(cmbテンプレート.DataSource, List(Of KeyValuePair(Of String, String))).Where(Function(x) x.Value <> "").ToArray
            cmbテンプレート.SelectedValue = item.Value
            If オンラインショップ AndAlso 選択したアップロード先 = "" Then Continue For
            kv.Add(New KeyValuePair(Of String, String)(If(txtフォルダ名.Text = "", "", パッケージのパス()), item.Value))
        Next
        cmbテンプレート.SelectedValue = 元
        Dim f As New パッケージ一括処理(kv.ToArray, オンラインショップ)
        If f.ShowDialog(Me) <> DialogResult.OK Then Return {}
        Return f.Getパッケージ一括処理チェック項目()
    End Function

    ''' <summary>
    ''' Applies each template in turn and builds, compresses, uploads its package and registers it as a DL file, as
    ''' asked; the executables are signed once for the whole batch. The errors are shown together at the end.
    ''' </summary>
    Private Sub 一括処理(ByVal テンプレート() As String, ByVal ビルド As Boolean, ByVal 圧縮 As Boolean, ByVal アップロード As Boolean, ByVal DLファイル As Boolean)
        If テンプレート.Length = 0 Then Exit Sub
        Dim エラー As New List(Of String)
        パッケージ一括ビルド = True
        パッケージ一括ビルド_プログラム圧縮済 = False
        Try
            For Each t In テンプレート
                Try
                    cmbテンプレート.SelectedValue = t
                    Dim p = If(ビルド, パッケージをビルド(GetInstallType(), False), パッケージのパス())
                    If 圧縮 Then パッケージを圧縮(p)
                    If アップロード Then パッケージをアップロード(p)
                    If DLファイル Then DLファイルに追加(p)
                Catch ex As Exception
                    エラー.Add(t & "：" & ex.Message)
                End Try
            Next
        Finally
            パッケージ一括ビルド = False
            パッケージ一括ビルド_プログラム圧縮済 = False
        End Try
        MsgBox("一括処理が終了しました" & If(エラー.Count = 0, "", vbCrLf & String.Join(vbCrLf, エラー)))
    End Sub

    Private Sub menuパッケージ一括処理_ビルド_Click(sender As Object, e As EventArgs) Handles menuパッケージ一括処理_ビルド.Click
        一括処理(一括処理するテンプレート(False), True, True, False, False)
    End Sub

    Private Sub menuパッケージ一括処理_圧縮_Click(sender As Object, e As EventArgs) Handles menuパッケージ一括処理_圧縮.Click
        一括処理(一括処理するテンプレート(False), False, True, False, False)
    End Sub

    Private Sub menuパッケージ一括処理_アップロード_Click(sender As Object, e As EventArgs) Handles menuパッケージ一括処理_アップロード.Click
        一括処理(一括処理するテンプレート(False), False, False, True, False)
    End Sub

    Private Sub menuパッケージ一括処理_すべて_Click(sender As Object, e As EventArgs) Handles menuパッケージ一括処理_すべて.Click
        一括処理(一括処理するテンプレート(False), True, True, True, False)
    End Sub

    ''' <summary>The online shop's packages: built, compressed, uploaded and offered as DL files of their products.</summary>
    Private Sub menuオンラインショップ一括処理_Click(sender As Object, e As EventArgs) Handles menuオンラインショップ一括処理.Click
        一括処理(一括処理するテンプレート(True), True, True, True, True)
    End Sub

#End Region
#Region "科目データ"

    ''' <summary>Where the subjects' data is built: SubjectData of the development folder, else in DalrorioProducts.</summary>
    Private Shared ReadOnly Property 科目データの場所 As String
        Get
            If Dalrorio.IsDevelopment Then Return Dalrorio.GetPath(DalrorioPath.SubjectData, "")
            Return Dalrorio.GetDirectory(Dalrorio.GetPath(DalrorioPath.DalrorioProducts, "") & "\SubjectData")
        End Get
    End Property

    ''' <summary>
    ''' &lt;科目ID&gt;.QuestionData.xml and .SyncTime.xml of this program folder, and for each content folder a zip of its
    ''' files &lt;科目ID&gt;.* and folder &lt;科目ID&gt;\ (none when there are none), into 出力先.
    ''' </summary>
    Private Shared Sub 科目データを作成(ByVal 科目ID As String, ByVal 出力先 As String)
        存在すればコピー(Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & 科目ID & ".QuestionData.xml", 出力先 & "\" & 科目ID & ".QuestionData.xml")
        存在すればコピー(Dalrorio.GetPath(DalrorioPath.SyncTime, "") & "\" & 科目ID & ".SyncTime.xml", 出力先 & "\" & 科目ID & ".SyncTime.xml")
        For Each d In 科目データのフォルダ
            Dim zipfile = 出力先 & "\" & 科目ID & "." & d.名前 & ".zip"
            If File.Exists(zipfile) Then File.Delete(zipfile)
            Dim folder = Dalrorio.GetPath(d.場所, "")
            If Not Directory.Exists(folder) Then Continue For
            Dim files = Directory.GetFiles(folder, 科目ID & ".*")
            Dim 科目フォルダ = folder & "\" & 科目ID
            If files.Length = 0 AndAlso Not Directory.Exists(科目フォルダ) Then Continue For
            Using zip As New ZipFile(If(d.UTF8, System.Text.Encoding.UTF8, System.Text.Encoding.GetEncoding("shift_jis")))
                zip.AddFiles(files, "")
                If Directory.Exists(科目フォルダ) Then zip.AddDirectory(科目フォルダ, 科目ID)
                zip.Save(zipfile)
            End Using
        Next
    End Sub

    ''' <summary>The subject's data from the subject-data folder (built first when it has none); the correct answers only with 正解を含める.</summary>
    Private Sub 科目データをパッケージへ(ByVal 科目ID As String, ByVal p As String)
        If Directory.GetFiles(科目データの場所, 科目ID & ".*").Length = 0 Then 科目データを作成(科目ID, 科目データの場所)
        For Each f In Directory.GetFiles(科目データの場所, 科目ID & ".*")
            If f.EndsWith(".ResourceCorrect.zip") AndAlso Not ck正解を含める.Checked Then Continue For
            File.Copy(f, p & "\" & Path.GetFileName(f), True)
        Next
    End Sub

    ''' <summary>Builds the data of the product's subjects; デモを退避 then moves their demos aside (Demo退避), out of the packages.</summary>
    Private Function 科目データをビルド(ByVal デモを退避 As Boolean) As String()
        Dim ids = 製品を取得().科目ID.Where(Function(x) x <> "").ToArray
        Dim 場所 = 科目データの場所
        For Each id In ids
            科目データを作成(id, 場所)
            Dim demo = 場所 & "\" & id & ".Demo.zip"
            If デモを退避 AndAlso File.Exists(demo) Then
                Directory.CreateDirectory(場所 & "\Demo退避")
                File.Copy(demo, 場所 & "\Demo退避\" & id & ".Demo.zip", True)
                File.Delete(demo)
            End If
        Next
        Return ids
    End Function

    Private Sub menu科目データをビルド_Click(sender As Object, e As EventArgs) Handles menu科目データをビルド.Click
        実行(Sub() 科目データをビルド(False), "科目データをビルドしました：" & vbCrLf & 科目データの場所)
    End Sub

    Private Sub menu科目データデモを退避_Click(sender As Object, e As EventArgs) Handles menu科目データデモを退避.Click
        実行(Sub() 科目データをビルド(True), "科目データをビルドしてデモを退避しました：" & vbCrLf & 科目データの場所 & "\Demo退避")
    End Sub

    ''' <summary>For each subject of the product, the sync time its built data carries against the latest update in the cloud.</summary>
    Private Sub menu科目データ同期チェック_Click(sender As Object, e As EventArgs) Handles menu科目データ同期チェック.Click
        Dim ids As String()
        Try
            ids = 製品を取得().科目ID.Where(Function(x) x <> "").ToArray
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim updates = If(New ServiceClientRun().RunFunc1(Of String(), DalrorioCloudService.アップデート())(AddressOf DalrorioCloud.Service.GetアップデートAll, ids, "アップデートをダウンロードしています"), {})
        Dim dt As New DataTable
        For Each c In {"科目ID", "科目名", "科目データ", "クラウド", "判定"}
            dt.Columns.Add(c)
        Next
        For Each id In ids
            Dim 科目データ As Date? = DataContract非シリアル化(Of Date?)(科目データの場所 & "\" & id & ".SyncTime.xml")
            Dim クラウド As Date? = updates.Where(Function(x) x.科目ID = id).Select(Function(x) x.アップデート時刻).Max
            Dim 判定 = If(科目データ Is Nothing, "科目データなし", If(クラウド Is Nothing OrElse 科目データ >= クラウド, "同期済", "要ビルド"))
            Dim k = Dalrorio.科目マスターc.FindBy科目ID(id)
            dt.Rows.Add(id, If(k Is Nothing, "", k.科目名), If(科目データ.HasValue, 科目データ.Value.ToLocalTime.ToString, ""), If(クラウド.HasValue, クラウド.Value.ToLocalTime.ToString, ""), 判定)
        Next
        Dim f As New データ表示("科目データ同期チェック", dt)
        f.ShowDialog(Me)
    End Sub

#End Region

End Class
