Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports IxleTia.DalrorioCloudService

''' <summary>
''' The staff serial tools through their forms' own handlers, against the local services (services.sh):
''' the cloud replacement refuses every serial and activation operation, and the tools show its fault; the offline
''' serial numbers, their encrypted CSV/XML, the list exports and the mail merge run here.
''' </summary>
<Collection("ProductFolder")>
Public Class SerialToolsTests

    ''' <summary>
    ''' Scratch folder under the system temp path shared by the tests; each test deletes its target
    ''' file before writing, so a file left by an earlier run cannot satisfy an assertion.
    ''' </summary>
    Private Shared ReadOnly Temp As String = Path.Combine(Path.GetTempPath, "SerialToolsTests")

    ''' <summary>
    ''' xUnit creates a new instance for each test, so this runs before every one. Product 7 is
    ''' removed and added again, so repeated runs never hold two entries. The offline activation
    ''' file is also deleted from the product folder.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Temp)
        Dalrorio.製品マスターc.RemoveAll(Function(x) x.製品ID = 7)
        Dalrorio.製品マスターc.Add(New 製品マスター With {.製品ID = 7, .製品名 = "Word基礎"})
        File.Delete(Path.Combine(Dalrorio.GetPath(DalrorioPath.ProductFolder), "OfflineAct.xml"))
    End Sub

    ''' <summary>
    ''' True only when at least one message was captured and every message is a FaultException text
    ''' naming LicenceRefused. An empty list gives False, so a handler that shows nothing fails
    ''' instead of passing.
    ''' </summary>
    Private Shared Function Refused(messages As List(Of String)) As Boolean
        Return messages.Count > 0 AndAlso messages.All(Function(m) m.StartsWith("FaultException|") AndAlso m.Contains("LicenceRefused"))
    End Function

    <Fact>
    Public Sub TheSearchShowsTheServersRefusal()
        Using f As New シリアルNO検索
            f.Show()
            ' The text box reformats what is typed: "abcde12345" becomes "ABCDE-12345", upper case
            ' with a hyphen after the fifth character.
            Dim no = CType(f.Controls.Find("txtシリアルNO", True)(0), TextBox)
            no.Text = "abcde12345" ' typed in one go
            Assert.Equal("ABCDE-12345", no.Text)
            ' The service refuses the search, so no serial reaches the list.
            Assert.True(Refused(Answering(Sub() Handler(f, "btn検索_Click"))))
            Assert.Empty(CType(f.Controls.Find("lvシリアル", True)(0), ListView).Items)
        End Using
    End Sub

    <Fact>
    Public Sub TheListShowsASerialAndItsActivationsExportsThemAndItsUpdateIsRefused()
        Using f As New シリアルNO検索
            f.Show()
            ' The private serial array is filled by reflection and the list is bound directly.
            ' This skips the refused search, so the list and CSV code see one serial with two
            ' activations, the second of them cancelled.
            f.GetType.GetField("m_Serials", Flags).SetValue(f, {New シリアル With {.シリアル管理NO = 5, .シリアルNO = "abcde12345", .製品ID = 7, .販売先ID = 2, .ライセンス数 = 3,
                .認証c = {New 認証 With {.シリアル管理NO = 5, .認証ID = 1, .PC名 = "PC1"}, New 認証 With {.シリアル管理NO = 5, .認証ID = 2, .PC名 = "PC2", .認証取消 = True}}}})
            f.GetType.GetMethod("lvシリアル_バインド", Flags).Invoke(f, Nothing)
            Dim lv = CType(f.Controls.Find("lvシリアル", True)(0), ListView)
            lv.Items(0).Selected = True
            Assert.Equal("2", lv.Items(0).SubItems(13).Text) ' 可能数: 3 licences, one activation cancelled
            Assert.Equal("Word基礎", f.Controls.Find("txt製品", True)(0).Text)
            ' The cancelled activation stays in the activation list next to the active one.
            Assert.Equal({"PC1", "PC2"}, CType(f.Controls.Find("lv認証", True)(0), ListView).Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(5).Text))

            Dim csv = Path.Combine(Temp, "serial.csv")
            File.Delete(csv)
            ' The dialog that follows the menu is answered with this path.
            Answering(Sub() Handler(f, "menuシリアルCSV出力_Click"), FileName(csv))
            ' Row 1 is read as Shift_JIS to skip the header, and only the first seven columns are
            ' compared. The serial is written with its hyphen, and 販売先ID 2 is written out as a
            ' name.
            Assert.Equal("5,ABCDE-12345,7,Word基礎,2,キャンパス購買会,3", String.Join(",", File.ReadAllLines(csv, Text.Encoding.GetEncoding("Shift_JIS"))(1).Split(","c).Take(7)))

            ' the update, then the search again: both refused
            Dim messages = Answering(Sub() Handler(f, "btnシリアル更新_Click"))
            ' One message comes from the update and one from the search that follows it; both are
            ' refusals, and the list is emptied.
            Assert.Equal(2, messages.Count)
            Assert.True(Refused(messages))
            Assert.Empty(lv.Items)
        End Using
    End Sub

    <Fact>
    Public Sub AnOfflineSerialIssuedIsFoundByTheCheckAndAnotherIsNot()
        Using m As New frm_スタートメニュー(False)
            ' The issue dialog is answered with product 7 and a count of 2. The single message it
            ' returns has one first line followed by one serial per line, hence Skip(1).
            Dim issued = Answering(Sub() Handler(m, "menuオフラインシリアルNO発行_Click"),
                                   Sub(f)
                                       CType(f.Controls.Find("cmb製品", True)(0), ComboBox).SelectedValue = 7
                                       f.Controls.Find("txt発行数", True)(0).Text = "2"
                                       CType(f.Controls.Find("OK", True)(0), Button).PerformClick()
                                   End Sub)
            Dim serials = issued.Single.Split({vbCrLf}, StringSplitOptions.None).Skip(1).ToArray
            Assert.Equal(2, serials.Length)
            Assert.All(serials, Sub(s) Assert.Matches("^[A-Z0-9]{5}-[A-Z0-9]{5}$", s))

            ' The number is checked in lower case, so a match shows the check ignores case.
            ' "ZZZZZ-ZZZZ0" below has the right shape but was never issued.
            Dim found = Answering(Sub() Handler(m, "menuオフラインシリアルNOチェック_Click"), Input(LCase(serials(1))))
            Assert.Contains("は発行されたオフラインシリアルNOです", found.Single)
            Assert.Contains("7 Word基礎", found.Single)
            Dim notFound = Answering(Sub() Handler(m, "menuオフラインシリアルNOチェック_Click"), Input("ZZZZZ-ZZZZ0"))
            Assert.Contains("は発行されたオフラインシリアルNOではありません", notFound.Single)
        End Using
    End Sub

    <Fact>
    Public Sub TheOfflineSerialsAreWrittenAsEncryptedCsvAndXml()
        ' One serial for product 7 is issued directly. Neither export may hold it as plain ASCII,
        ' yet the copy decrypted with the Encrypt_PW key must hold both the serial and the product
        ' in that format's form.
        Dim serial = New オフラインシリアル().発行(7, 1)(0)
        Dim key = Dalrorio.GetPath(DalrorioPath.Encrypt_PW)
        Using m As New frm_スタートメニュー(False)
            For Each x In {("menuオフラインシリアルNO暗号化CSV_Click", "offline.csv", serial & ",7,"), ("menuオフラインシリアルNO暗号化XML_Click", "offline.xml", "<製品ID>7</製品ID>")}
                Dim file = Path.Combine(Temp, x.Item2)
                IO.File.Delete(file)
                Answering(Sub() Handler(m, x.Item1), FileName(file))
                Assert.DoesNotContain(serial, Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file)))
                CommonCode.ファイル復号化(file, key, file & ".plain")
                Dim plain = IO.File.ReadAllText(file & ".plain")
                Assert.Contains(serial, plain)
                Assert.Contains(x.Item3, plain)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TheMailMergeDataIsUploadedDownloadedAndMergedInWord()
        Dim data = Path.Combine(Temp, "merge.csv"), copy = Path.Combine(Temp, "merge.copy.csv")
        IO.File.WriteAllText(data, "管理NO,シリアルNO" & vbCrLf & "1,ABCDE-12345" & vbCrLf & "2,FGHIJ-67890" & vbCrLf, Text.Encoding.GetEncoding("Shift_JIS"))
        IO.File.Delete(copy)
        ' The blob is removed first so the first merge reports that no data was uploaded. Upload
        ' and download must then round-trip the file byte for byte.
        DalrorioCloud.GetBlob("serialnomailmerge", "SerialNOMailMerge.csv").DeleteIfExists()
        Using m As New frm_スタートメニュー(False)
            Assert.Contains("差し込み印刷のデータがアップロードされていません", Answering(Sub() Handler(m, "menuシリアルNO差し込み印刷_差し込み印刷_Click")).Single)
            Answering(Sub() Handler(m, "menuシリアルNO差し込み印刷_アップロード_Click"), FileName(data))
            Answering(Sub() Handler(m, "menuシリアルNO差し込み印刷_ダウンロード_Click"), FileName(copy))
            Assert.Equal(IO.File.ReadAllBytes(data), IO.File.ReadAllBytes(copy))
            Handler(m, "menuシリアルNO差し込み印刷_差し込み印刷_Click")
        End Using
        ' The merge result is read from the running Word's active document. Chr(12) is the page
        ' break between merged records, so two data rows give two pieces.
        Dim merged = Microsoft.Office.Interop.Word.Application.Running.ActiveDocument.Content.Text
        Dim copies = merged.Split(Chr(12)) ' one per row of the data
        Assert.Equal(2, copies.Length)
        Assert.StartsWith("管理NO：1" & vbCr & "シリアルNO：ABCDE-12345" & vbCr, copies(0))
        Assert.StartsWith("管理NO：2" & vbCr & "シリアルNO：FGHIJ-67890" & vbCr, copies(1))
    End Sub

    <Fact>
    Public Sub IssueAndMassOutputShowTheServersRefusal()
        ' Issuing is refused by the service, so the issue form lists no serial afterwards.
        Using f As New シリアルNO発行
            f.Show()
            Dim messages = Answering(Sub() Handler(f, "btn発行_Click"))
            Assert.True(Refused(messages))
            Assert.Empty(CType(Member(f, "lvシリアル"), ListView).Items)
        End Using
        Using m As New frm_スタートメニュー(False)
            ' no file dialog follows the refusal
            Assert.True(Refused(Answering(Sub() Handler(m, "menuシリアルNO検索_大量出力_Click"), Input("1"), Input("100"))))
        End Using
    End Sub

    <Fact>
    Public Sub AMailTemplateIsKeptAndTheMailWaitsForTheRefusedSerial()
        Using f As New オンライン購入者へメール送信
            f.Show()
            ' The GUID keeps the subject unique, so Find returns this template even when earlier
            ' runs left others behind.
            Dim subject = "ご購入ありがとうございます " & Guid.NewGuid.ToString("N")
            CType(Member(f, "txtSubject"), TextBox).Text = subject
            CType(Member(f, "txtBody"), TextBox).Text = "シリアルNO：[シリアルNO]"
            Handler(f, "btn追加_Click")
            Assert.Equal("シリアルNO：[シリアルNO]", New オンライン購入者への送信メールModel().Find(subject).Body)

            CType(Member(f, "lstメール"), ListBox).SelectedItem = subject
            CType(Member(f, "txt宛先"), TextBox).Text = "buyer@example.com"
            ' Sending opens a dialog for a memo. After OK, the serial the mail needs is refused,
            ' so only fault messages are captured.
            Dim messages = Answering(Sub() Handler(f, "btn送信_Click"),
                                     Sub(d)
                                         d.Controls.Find("txtMemo", True)(0).Text = "注文1"
                                         CType(d.Controls.Find("OK", True)(0), Button).PerformClick()
                                     End Sub)
            Assert.True(Refused(messages)) ' and no "sent" message
        End Using
    End Sub

End Class
