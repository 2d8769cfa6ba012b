Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' The start menu's options, help and developer utilities through the form's own handlers, each setting
''' read back by the code that uses it; the clock check asks the premium-service replacement (services.sh).
''' </summary>
<Collection("ProductFolder")>
Public Class StartMenuOptionsTests

    ''' <summary>
    ''' Scratch folder under the system temp path, shared by every test in the class; files left
    ''' there from earlier runs stay, so tests that check a file's contents delete it first.
    ''' </summary>
    Private Shared ReadOnly Temp As String = Path.Combine(Path.GetTempPath, "StartMenuOptionsTests")

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this runs before every test; CreateDirectory
    ''' does nothing when the folder already exists.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Temp)
    End Sub

    <Fact>
    Public Sub TheShortcutKeysFormSetsTheKeysTheQuestionScreenRegisters()
        Using m As New frm_スタートメニュー(False)
            ' The callback fills in the dialog the handler opens: the checkbox on, Keys.J chosen,
            ' then OK.
            Answering(Sub() Handler(m, "menuショートカットキーの設定_Click"),
                      Sub(f)
                          CType(Member(f, "ck有効"), CheckBox).Checked = True
                          CType(Member(f, "cmb判定"), ComboBox).SelectedItem = Keys.J
                          CType(Member(f, "btnOK"), Button).PerformClick()
                      End Sub)
        End Using
        Assert.True(Dalrorio.ショートカットキー有効)
        ' The stored key is an integer; Keys.J is 74, the same as Asc("J"), so the chosen enum
        ' value is saved as the letter's character code.
        Assert.Equal(Asc("J"), Dalrorio.ショートカットキー_判定)
        ' Both values are shared and outlive the form, so they are put back by hand for the tests
        ' that run after this one.
        Dalrorio.ショートカットキー有効 = False
        Dalrorio.ショートカットキー_判定 = Asc("H") ' the default, for the question screen's tests
    End Sub

    <Fact>
    Public Sub TheClockToleranceIsKeptOnTheServiceAndCheckedAtTheStart()
        Using m As New frm_スタートメニュー(False)
            ' Non-numeric input is refused; Single throws unless exactly one message was shown,
            ' and that message must end with the prompt to enter a number.
            Assert.EndsWith("|数値を入力してください", Answering(Sub() Handler(m, "menuPC時刻許容誤差範囲_Click"), Input("五分")).Single)
            ' The same handler given "5" shows no assertion-checked message and stores 5.
            Answering(Sub() Handler(m, "menuPC時刻許容誤差範囲_Click"), Input("5"))
            Assert.Equal(5, psApp.PC時刻許容誤差範囲)
            ' the check asks the service for its clock: this PC's is the same
            Assert.True(psApp.PC時刻が許容誤差範囲内か())
            ' The verification message must show a server-minus-PC difference that starts with
            ' 00:00:0, so under ten seconds.
            Assert.Contains("差（サーバー－PC）：00:00:0", Answering(Sub() Handler(m, "menuAzure時刻検証_Click")).Single)
            ' Zero is written back so later tests see no tolerance set.
            psApp.PC時刻許容誤差範囲 = 0
        End Using
    End Sub

    <Fact>
    Public Sub TheWcfConnectionKindChoosesTheEndpoint()
        ' Builds a callback for the list dialog that selects the row whose text is kind and calls
        ' OK_Button_Click directly; First throws if no row has that text.
        Dim choose = Function(kind As String) As Action(Of Form)
                         Return Sub(f)
                                    CType(f, リストSelecter).listリスト.Items.Cast(Of ListViewItem).First(Function(x) x.Text = kind).Selected = True
                                    CType(f, リストSelecter).OK_Button_Click(Nothing, EventArgs.Empty)
                                End Sub
                     End Function
        Try
            Using m As New frm_スタートメニュー(False)
                Answering(Sub() Handler(m, "menuWCF接続区分設定_Click"), choose("local"))
                ' Choosing local makes the start menu record the restart result rather than OK.
                Assert.Equal(frm_スタートメニュー.DialogResult区分.ナレロー再起動, Member(m, "m_MyDialogResult"))
            End Using
            ' The choice is read after the form is disposed, so it is kept outside the form.
            Assert.Equal(WCF接続区分.local, Dalrorio.WCF接続区分) ' psApp.Service's endpoint: psService_local
            Using m As New frm_スタートメニュー(False)
                ' Choosing 指定しない on a fresh form turns the kind back to https.
                Answering(Sub() Handler(m, "menuWCF接続区分設定_Click"), choose("指定しない"))
            End Using
            Assert.Equal(WCF接続区分.https, Dalrorio.WCF接続区分)
        Finally
            ' Runs even after a failed assertion, so later tests do not keep a chosen endpoint.
            Dalrorio.WCF接続区分を指定する = False
        End Try
    End Sub

    ''' <summary>メールサポート管理ツール's 追加 gives the lowest free number, the IDs the mail support asks for.</summary>
    <Fact>
    Public Sub TheMailSupportToolAddsMessagesUnderTheLowestFreeNumber()
        Dim sc As New ServiceClientRun
        ' The lambda queries the service again on each call; IDs are sorted as strings, which
        ' orders single digits correctly.
        Dim ids = Function() sc.RunFunc(Of psService.メールメッセージ())(AddressOf psApp.Service.GetMailMessages, "").Select(Function(x) x.メールメッセージID).OrderBy(Function(x) x).ToArray
        ' All existing messages are removed first, so the numbering starts from an empty list.
        sc.RunSub1(Of String())(AddressOf psApp.Service.DeleteMailMessages, ids(), "")
        ' With only "2" stored, the first free number is 1. The first 追加 takes 1, and the second
        ' takes 3, the next free one, giving {"1","2","3"}.
        sc.RunSub1(Of psService.メールメッセージ)(AddressOf psApp.Service.AddMailMessage, New psService.メールメッセージ With {.メールメッセージID = "2"}, "")
        Using m As New frm_スタートメニュー(False)
            Answering(Sub() Handler(m, "menuメールサポート管理ツール_Click"), Sub(f)
                                                                                 ' The button is found by its caption among the
                                                                                 ' buttons in pnButtons.
                                                                                 Dim 追加 = Member(Of FlowLayoutPanel)(f, "pnButtons").Controls.OfType(Of Button).First(Function(b) b.Text = "追加")
                                                                                 追加.PerformClick()
                                                                                 追加.PerformClick()
                                                                                 ' The callback closes the tool itself after the two
                                                                                 ' clicks.
                                                                                 f.Close()
                                                                             End Sub)
        End Using
        Assert.Equal({"1", "2", "3"}, ids())
    End Sub

    <Fact>
    Public Sub AFileIsEncryptedFoundEncryptedAndDecryptedBack()
        Dim file = Path.Combine(Temp, "plain.txt")
        ' The file is encrypted and decrypted in place, so the same path is read back after each
        ' step.
        IO.File.WriteAllText(file, "暗号化のテスト")
        Using m As New frm_スタートメニュー(False)
            Answering(Sub() Handler(m, "menu暗号化_Click"), FileName(file))
            ' After encryption the plain text no longer appears anywhere in the file.
            Assert.DoesNotContain("暗号化のテスト", IO.File.ReadAllText(file))
            Assert.EndsWith("は暗号化されています", Answering(Sub() Handler(m, "menu暗号化されているか_Click"), FileName(file)).Single)
            Answering(Sub() Handler(m, "menu復号化_Click"), FileName(file))
            ' Decryption must restore the exact original text, not just something readable.
            Assert.Equal("暗号化のテスト", IO.File.ReadAllText(file))
            Assert.EndsWith("は暗号化されていません", Answering(Sub() Handler(m, "menu暗号化されているか_Click"), FileName(file)).Single)
        End Using
    End Sub

    <Fact>
    Public Sub TheVirtualDesktopFileIsMadeAndShown()
        Dim file = Path.Combine(Dalrorio.GetPath(DalrorioPath.ProductFolder), "VirtualDesktopEnabled.ini")
        ' File.Delete does not throw when the file is absent, so the display step below always
        ' starts with no file.
        IO.File.Delete(file)
        Try
            Using m As New frm_スタートメニュー(False)
                ' Single demands exactly one message, and it must report the missing file.
                Assert.EndsWith("|仮想デスクトップ構成ファイルがありません", Answering(Sub() Handler(m, "menu仮想デスクトップ構成ファイル表示_Click")).Single)
                Answering(Sub() Handler(m, "menu仮想デスクトップ構成ファイル作成_Click")) ' Yes: school IDs one by one
                Assert.True(Dalrorio.仮想デスクトップ有効)
                Assert.True(Dalrorio.スクールIDを個別に登録する)
                Assert.EndsWith("スクールIDを個別に登録する：True", Answering(Sub() Handler(m, "menu仮想デスクトップ構成ファイル表示_Click")).Single)
            End Using
        Finally
            ' Removes the file and calls VirtualDesktopConfigクリア even after a failed assertion, so
            ' the next test starts without a configuration.
            IO.File.Delete(file)
            Dalrorio.VirtualDesktopConfigクリア()
        End Try
    End Sub

    <Fact>
    Public Sub ThePCsKeyIsCopiedAndShown()
        Using m As New frm_スタートメニュー(False)
            Assert.Contains("DalrorioUniqueKey：" & Dalrorio.DalrorioUniqueKey, Answering(Sub() Handler(m, "menuDalrorioUniqueKey_Click")).Single)
        End Using
        ' The clipboard is read after the form is disposed: the copied key outlasts the form and
        ' must be 32 lowercase hex characters.
        Assert.Matches("^[0-9a-f]{32}$", Clipboard.GetText)
    End Sub

    <Fact>
    Public Sub ThePartnersLoginLogListsTheServicesLatestLogs()
        Dim shown As String = Nothing
        Using m As New frm_スタートメニュー(False)
            Answering(Sub() Handler(m, "menu研究開発_prirelia_ログインログ_Click"), Sub(f)
                                                                                Dim l = Member(Of Label)(f, "lblダウンロード件数")
                                                                                Dim limit = Now.AddSeconds(30)
                                                                                ' The label reads just the caption until the
                                                                                ' download fills in a count. Messages are pumped
                                                                                ' until the label changes or 30 seconds pass, so a
                                                                                ' slow service fails the assertion instead of
                                                                                ' hanging the test.
                                                                                While l.Text = "ダウンロード件数：" AndAlso Now < limit
                                                                                    Application.DoEvents()
                                                                                End While
                                                                                shown = l.Text
                                                                                f.Close()
                                                                            End Sub)
        End Using
        ' A fresh service call gives the count the label must match.
        Dim logs = New ServiceClientRun().RunFunc(Of psService.LoginLogData())(AddressOf psApp.Service.GetLatestLoginLogs, "")
        Assert.Equal("ダウンロード件数：" & logs.Length, shown)
    End Sub

    <Fact>
    Public Sub TheTestSwitchIsKeptForTheNextStart()
        Try
            Using m As New frm_スタートメニュー(False)
                ' PerformClick runs the item's click handler without the form ever being shown.
                Member(Of ToolStripMenuItem)(m, "menu試験を無効にする").PerformClick()
            End Using
            Assert.True(Dalrorio.試験を無効にする)
            Using m As New frm_スタートメニュー(False)
                ' A second form is shown so that its start-up code runs before the check mark is
                ' read; the mark can only come from the stored setting.
                m.Show()
                Assert.True(Member(Of ToolStripMenuItem)(m, "menu試験を無効にする").Checked)
            End Using
        Finally
            ' Cleared in Finally so tests that start study are not left with the test switch off.
            Dalrorio.試験を無効にする = False
        End Try
    End Sub

    <Fact>
    Public Sub TheGuideShowsTheMenuAndStudyGuides()
        Dim shown As New List(Of String)
        Using m As New frm_スタートメニュー(False)
            Dim close = Sub(f As Form)
                            ' Records each guide's title, plus "+" when its ck表示しない checkbox is
                            ' visible, then closes it. The expected list has no "+", so neither
                            ' guide shows that checkbox.
                            shown.Add(f.Text & If(CType(Member(f, "ck表示しない"), CheckBox).Visible, "+", ""))
                            f.Close()
                        End Sub
            ' The same callback is passed twice, once for each guide the handler opens in turn.
            Answering(Sub() Handler(m, "menuご利用の手引き_Click"), close, close)
        End Using
        Assert.Equal({"ご利用の手引き（学習メニュー）", "ご利用の手引き（学習画面）"}, shown)
    End Sub

    <Fact>
    Public Sub TheLocalisationHelpersCopyABindingCodeAndWriteTheClassNames()
        Using m As New frm_スタートメニュー(False)
            Answering(Sub() Handler(m, "menuローカライズ_リソースバインドコードをコピー_Click"))
            ' The copied code must have the shape of a call such as
            ' GetResourceString("r161116132412428", ...), which is "r" followed by 15 digits.
            Assert.Matches("^GetResourceString\(""r\d{15}"", ""IxleTia.LocalizeResourceString""\)$", Clipboard.GetText)
            Dim file = Path.Combine(Temp, "ClassName.txt")
            ' The old output is deleted so the read below sees this run's file, not one left in
            ' the shared folder.
            IO.File.Delete(file)
            Answering(Sub() Handler(m, "menuローカライズ_クラス名を出力する_Click"), Folder(Temp))
            Dim names = IO.File.ReadAllLines(file)
            Assert.Contains("frm_スタートメニュー", names)
            Assert.DoesNotContain("Hirakegoma", names) ' in the form list's exceptions
        End Using
    End Sub

    ''' <summary>The full backup ends with OK, what the start menu's shutdown waits for; the box is left off, so nothing shuts down.</summary>
    <Fact>
    Public Sub TheFullBackupClosesWithOKWhenDone()
        Dim target = Path.Combine(Temp, "OneDrive", "DalrorioBack")
        Directory.CreateDirectory(target)
        ' The backup target is pointed at a folder under Temp, so the backup writes there.
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupOneDrivePath", target)
        Using f As New FullBakup
            Assert.EndsWith("|フルバックアップが完了しました", Answering(Sub() Handler(f, "btnOK_Click")).Single)
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub TheVideoSizeAnalysisSortsByTheClickedColumn()
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.Demo))
        Dim ids As String() = Nothing
        Using m As New frm_スタートメニュー(False)
            Answering(Sub() Handler(m, "menu動画ファイルサイズ分析_Click"), Sub(f)
                                                                          Dim lv = Member(Of ListView)(f, "lv科目")
                                                                          lv.Items.Add("S01")
                                                                          lv.Items.Add("S02")
                                                                          ' OnColumnClick is protected, so it is invoked
                                                                          ' through reflection to raise a column click on the
                                                                          ' first column.
                                                                          GetType(ListView).GetMethod("OnColumnClick", Flags).Invoke(lv, {New ColumnClickEventArgs(0)})
                                                                          ids = lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                                                                          f.Close()
                                                                      End Sub)
        End Using
        ' With S01 and S02 added, the expected order after the click is S02, S01.
        Assert.Equal(ids.OrderByDescending(Function(x) x).ToArray, ids) ' 科目ID clicked again: descending
    End Sub

End Class
