' The start menu's staff serial-number menus (ライセンス認証スタッフ): serial issue and mass output on the cloud service,
' the serial mail merge (its data kept in blob storage, merged in Word), the mail to online buyers, and the offline
' serial numbers (issue, check, encrypted CSV and XML).
Imports System.IO
Imports Microsoft.Office.Interop
Imports IxleTia.DalrorioCloudService

Partial Public Class frm_スタートメニュー

    ''' <summary>Where the mail-merge data of the serial numbers is kept for every staff PC (a private container).</summary>
    Private Const 差し込み印刷コンテナ As String = "serialnomailmerge"
    Private Const 差し込み印刷データ As String = "SerialNOMailMerge.csv"

    Private Sub menuシリアルNO発行_Click(sender As Object, e As EventArgs) Handles menuシリアルNO発行.Click
        Dim frm = New シリアルNO発行
        frm.ShowDialog()
    End Sub

    Private Sub menuシリアルNO検索_大量出力_Click(sender As Object, e As EventArgs) Handles menuシリアルNO検索_大量出力.Click
        Dim from = InputBox("シリアル管理NO（から）を入力してください", "大量出力")
        If from = "" Then Exit Sub
        Dim [to] = InputBox("シリアル管理NO（まで）を入力してください", "大量出力", from)
        If [to] = "" Then Exit Sub
        Using frm As New シリアルNO検索
            frm.大量出力(from, [to])
        End Using
    End Sub

    Private Sub menuシリアルNO差し込み印刷_アップロード_Click(sender As Object, e As EventArgs) Handles menuシリアルNO差し込み印刷_アップロード.Click
        Dim ofd As New OpenFileDialog With {.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", .Title = "差し込み印刷のデータを選択してください"}
        If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
        DalrorioCloud.UploadFileToBlob(差し込み印刷コンテナ, 差し込み印刷データ, ofd.FileName)
        MsgBox(ofd.FileName & vbCrLf & "をアップロードしました")
    End Sub

    ''' <summary>False, with a message, while no data has been uploaded.</summary>
    Private Function 差し込み印刷データがある() As Boolean
        If DalrorioCloud.BlobExists(差し込み印刷コンテナ, 差し込み印刷データ) Then Return True
        MsgBox("差し込み印刷のデータがアップロードされていません", MsgBoxStyle.Exclamation)
        Return False
    End Function

    Private Sub menuシリアルNO差し込み印刷_ダウンロード_Click(sender As Object, e As EventArgs) Handles menuシリアルNO差し込み印刷_ダウンロード.Click
        If Not 差し込み印刷データがある() Then Exit Sub
        Dim dest = CSV出力先を取得(Path.GetFileNameWithoutExtension(差し込み印刷データ))
        If dest = "" Then Exit Sub
        DalrorioCloud.GetBlob(差し込み印刷コンテナ, 差し込み印刷データ).DownloadToFile(dest)
        MsgBox(dest & vbCrLf & "にダウンロードしました")
    End Sub

    ''' <summary>
    ''' The uploaded data merged into a new Word document: the main document has one line per column of the data
    ''' (its name and the merge field), the merged document one copy per row, left open for printing.
    ''' </summary>
    Private Sub menuシリアルNO差し込み印刷_差し込み印刷_Click(sender As Object, e As EventArgs) Handles menuシリアルNO差し込み印刷_差し込み印刷.Click
        If Not 差し込み印刷データがある() Then Exit Sub
        Dim data = Path.Combine(Path.GetTempPath, 差し込み印刷データ)
        DalrorioCloud.GetBlob(差し込み印刷コンテナ, 差し込み印刷データ).DownloadToFile(data)
        Dim app As New Word.Application
        Dim doc = app.Documents.Add()
        doc.MailMerge.MainDocumentType = Word.WdMailMergeMainDocType.wdFormLetters
        doc.MailMerge.OpenDataSource(data)
        For Each f As Word.MailMergeFieldName In doc.MailMerge.DataSource.FieldNames
            Dim pos = doc.Content.End - 1
            doc.Range(pos, pos).Text = f.Name & "：" & vbCr
            pos += f.Name.Length + 1
            doc.MailMerge.Fields.Add(doc.Range(pos, pos), f.Name)
        Next
        doc.MailMerge.Destination = Word.WdMailMergeDestination.wdSendToNewDocument
        doc.MailMerge.Execute()
        app.Visible = True
    End Sub

    Private Sub menuオンライン購入者へメール送信_Click(sender As Object, e As EventArgs) Handles menuオンライン購入者へメール送信.Click
        Dim frm = New オンライン購入者へメール送信
        frm.ShowDialog()
    End Sub

    Private Sub menuオフラインシリアルNO発行_Click(sender As Object, e As EventArgs) Handles menuオフラインシリアルNO発行.Click
        Dim frm = New ConditionOfflineAct
        If frm.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim c = New オフラインシリアル().発行(CInt(frm.cmb製品.SelectedValue), CInt(frm.txt発行数.Text))
        MsgBox(c.Length & "件のオフラインシリアルNOを発行しました" & vbCrLf & String.Join(vbCrLf, c.Select(AddressOf SerialNOFormatter.FromatText)))
    End Sub

    Private Sub menuオフラインシリアルNOチェック_Click(sender As Object, e As EventArgs) Handles menuオフラインシリアルNOチェック.Click
        Dim no = InputBox("オフラインシリアルNOを入力してください", "オフラインシリアルNOチェック")
        If no = "" Then Exit Sub
        Dim r = New オフラインシリアル().Find(no)
        If r Is Nothing Then
            MsgBox(SerialNOFormatter.FromatText(no) & vbCrLf & "は発行されたオフラインシリアルNOではありません", MsgBoxStyle.Exclamation)
        Else
            MsgBox(SerialNOFormatter.FromatText(no) & vbCrLf & "は発行されたオフラインシリアルNOです" & vbCrLf &
                   "製品：" & r("製品ID") & " " & Dalrorio.製品マスターc.FindBy製品ID(CInt(r("製品ID")))?.製品名 & vbCrLf &
                   "発行日：" & CDate(r("発行日")).ToString("yyyy/MM/dd"))
        End If
    End Sub

    ''' <summary>The offline serial numbers as CSV (UTF-8), encrypted with the program's file encryption and key.</summary>
    Private Sub menuオフラインシリアルNO暗号化CSV_Click(sender As Object, e As EventArgs) Handles menuオフラインシリアルNO暗号化CSV.Click
        Dim dest = CSV出力先を取得("OfflineAct")
        If dest = "" Then Exit Sub
        DataTableToCSV(New オフラインシリアル().Table, dest, "UTF-8")
        ファイル暗号化(dest, GetPath(DalrorioPath.Encrypt_PW))
        MsgBox(dest & vbCrLf & "に出力しました")
    End Sub

    ''' <summary>The offline serial numbers as XML, encrypted with the program's file encryption and key.</summary>
    Private Sub menuオフラインシリアルNO暗号化XML_Click(sender As Object, e As EventArgs) Handles menuオフラインシリアルNO暗号化XML.Click
        Dim sfd As New SaveFileDialog With {.FileName = "OfflineAct." & Format(Now, "yyyy.MM.dd.HH.mm.ss") & ".xml",
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop),
            .Filter = "XMLファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*", .Title = "出力先のファイルを選択してください"}
        If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub
        Call New オフラインシリアル().Table.WriteXml(sfd.FileName)
        ファイル暗号化(sfd.FileName, GetPath(DalrorioPath.Encrypt_PW))
        MsgBox(sfd.FileName & vbCrLf & "に出力しました")
    End Sub

End Class

''' <summary>
''' The offline serial numbers the staff issued (the list OfflineAct.mdb holds: シリアルNO, 製品ID, 発行日). Mono has no
''' Jet OLE DB provider (its OleDb is not implemented), so the list is kept as an XMLDataSet beside the database's
''' path: OfflineAct.xml in the product folder.
''' </summary>
Public Class オフラインシリアル
    Inherits XMLDataSet

    Public ReadOnly Property Table As DataTable

    Public Sub New()
        DataSet = New DataSet("OfflineAct")
        Table = DataSet.Tables.Add("OfflineAct")
        Table.Columns.Add("シリアルNO", GetType(String))
        Table.Columns.Add("製品ID", GetType(Integer))
        Table.Columns.Add("発行日", GetType(Date))
        Table.PrimaryKey = {Table.Columns("シリアルNO")}
        XMLDirectoryName = GetPath(DalrorioPath.ProductFolder)
        XMLFileName = Path.GetFileNameWithoutExtension(GetPath(DalrorioPath.OfflineAct)) & ".xml"
        XMLDataバインド()
    End Sub

    ''' <summary>発行数 new serial numbers of the product: ten random letters and digits each (shown XXXXX-XXXXX as the cloud's), none issued before.</summary>
    Public Function 発行(ByVal 製品ID As Integer, ByVal 発行数 As Integer) As String()
        Const 文字 As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim rng = Security.Cryptography.RandomNumberGenerator.Create
        Dim l As New List(Of String)
        Dim b(9) As Byte
        While l.Count < 発行数
            rng.GetBytes(b)
            Dim s = New String(b.Select(Function(x) 文字(x Mod 文字.Length)).ToArray)
            If Find(s) IsNot Nothing Then Continue While
            Table.Rows.Add(s, 製品ID, Today)
            l.Add(s)
        End While
        XML更新()
        Return l.ToArray
    End Function

    ''' <summary>The row of a serial number as typed (hyphens and case ignored), or Nothing.</summary>
    Public Function Find(ByVal シリアルNO As String) As DataRow
        Return Table.Rows.Find(UCase(指定した文字を除去(シリアルNO, "-", "―")))
    End Function
End Class

''' <summary>
''' シリアルNO発行 (one of the program's forms; opened by the start menu's menuシリアルNO発行): serial numbers for a product
''' and a customer issued on the cloud service (Publishシリアル, or PublishシリアルWithProductID with a ProductID); the
''' issued ones are listed.
''' </summary>
Public Class シリアルNO発行
    Inherits Form

    Friend cmb製品 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300}
    Friend cmb販売先 As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 300}
    Friend txt発行数 As New TextBox With {.Text = "1"}
    Friend txtライセンス数 As New TextBox With {.Text = "1"}
    Friend txt販売価格 As New TextBox With {.Text = "0"}
    Friend txt備考 As New TextBox With {.Width = 300}
    Friend txtProductID As New TextBox
    Friend ckクラウド As New CheckBox With {.Text = "クラウド"}
    Friend WithEvents btn発行 As New Button With {.Text = "発行"}
    Friend lvシリアル As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
    Private scr As New ServiceClientRun

    Public Sub New()
        Text = "シリアルNO発行"
        Size = New Size(640, 560)
        StartPosition = FormStartPosition.CenterParent
        Dim t As New TableLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .ColumnCount = 2}
        For Each x In {("製品：", CType(cmb製品, Control)), ("販売先：", cmb販売先), ("発行数：", txt発行数), ("ライセンス数：", txtライセンス数),
                       ("販売価格：", txt販売価格), ("備考：", txt備考), ("ProductID：", txtProductID), ("", ckクラウド), ("", btn発行)}
            t.Controls.Add(New Label With {.Text = x.Item1, .AutoSize = True})
            t.Controls.Add(x.Item2)
        Next
        For Each c In {"管理NO", "シリアルNO", "製品名", "販売先名", "ライセンス数"}
            lvシリアル.Columns.Add(c, 110)
        Next
        Controls.Add(lvシリアル)
        Controls.Add(t)
    End Sub

    Private Sub シリアルNO発行_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        cmb製品.DataSource = Dalrorio.製品マスターc.Select(Function(x) New KeyValuePair(Of Integer, String)(x.製品ID, x.製品ID & "：" & x.製品名)).ToList
        cmb製品.DisplayMember = "Value"
        cmb製品.ValueMember = "Key"
        Dim 販売先c = 再試行(Function() scr.RunFunc(Of 販売先())(AddressOf DalrorioCloud.Service.Get販売先All, "販売先を取得しています"))
        cmb販売先.DataSource = If(販売先c, {}).Select(Function(x) New KeyValuePair(Of Integer, String)(x.販売先ID, x.販売先ID & "：" & x.販売先名)).ToList
        cmb販売先.DisplayMember = "Value"
        cmb販売先.ValueMember = "Key"
    End Sub

    Private Sub btn発行_Click(sender As Object, e As EventArgs) Handles btn発行.Click
        Dim 発行数 = CInt(txt発行数.Text), 製品ID = CInt(cmb製品.SelectedValue), 販売先ID = CInt(cmb販売先.SelectedValue)
        Dim ライセンス数 = CInt(txtライセンス数.Text), 販売価格 = CInt(txt販売価格.Text), 備考 = txt備考.Text, クラウド = ckクラウド.Checked
        Dim ProductID = txtProductID.Text
        ' The serial number has ten characters (シリアル.シリアルNO_表示用 shows them as XXXXX-XXXXX).
        Dim c = 再試行(Function() scr.RunFunc(Of シリアル())(
            Function(NID, NPWD) If(ProductID = "",
                DalrorioCloud.Service.Publishシリアル(NID, NPWD, 発行数, 10, 製品ID, ライセンス数, 販売先ID, 販売価格, 備考, クラウド),
                DalrorioCloud.Service.PublishシリアルWithProductID(NID, NPWD, 発行数, 10, 製品ID, ライセンス数, 販売先ID, 販売価格, 備考, クラウド, ProductID)),
            "シリアルNOを発行しています"))
        If c Is Nothing Then Exit Sub
        For Each s In c
            lvシリアル.Items.Add(New ListViewItem({s.管理NO, s.シリアルNO_表示用, s.製品名, s.販売先名, s.ライセンス数.ToString}.Select(Function(x) If(x, "")).ToArray))
        Next
    End Sub
End Class

''' <summary>
''' オンライン購入者へメール送信 (start menu): the mail templates for online buyers (オンライン購入者への送信メールModel, kept in
''' the cloud settings) and the mail to one buyer: a serial number issued for the product chosen in
''' オンライン購入者用シリアルNO発行 (its memo as the serial's note), put into the template's body in place of [シリアルNO]
''' and [製品名], sent through the premium service.
''' </summary>
Public Class オンライン購入者へメール送信
    Inherits Form

    Friend WithEvents lstメール As New ListBox With {.Dock = DockStyle.Left, .Width = 200}
    Friend txtSubject As New TextBox With {.Dock = DockStyle.Top}
    Friend txtBody As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend txt宛先 As New TextBox With {.Width = 240}
    Friend WithEvents btn追加 As New Button With {.Text = "追加", .AutoSize = True}
    Friend WithEvents btn更新 As New Button With {.Text = "更新", .AutoSize = True}
    Friend WithEvents btn削除 As New Button With {.Text = "削除", .AutoSize = True}
    Friend WithEvents btn送信 As New Button With {.Text = "送信", .AutoSize = True}
    Private Model As オンライン購入者への送信メールModel
    Private scr As New ServiceClientRun

    Public Sub New()
        Text = "オンライン購入者へメール送信"
        Size = New Size(760, 480)
        StartPosition = FormStartPosition.CenterParent
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        buttons.Controls.AddRange({btn追加, btn更新, btn削除, New Label With {.Text = "宛先：", .AutoSize = True, .Padding = New Padding(12, 6, 0, 0)}, txt宛先, btn送信})
        Controls.Add(txtBody)
        Controls.Add(txtSubject)
        Controls.Add(lstメール)
        Controls.Add(buttons)
    End Sub

    Private Sub オンライン購入者へメール送信_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        Model = New オンライン購入者への送信メールModel
        lstメール_バインド()
    End Sub

    Private Sub lstメール_バインド()
        lstメール.Items.Clear()
        lstメール.Items.AddRange(Model.オンライン購入者への送信メールc.Select(Function(x) x.Subject).ToArray)
    End Sub

    Private Sub lstメール_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstメール.SelectedIndexChanged
        If lstメール.SelectedItem Is Nothing Then Exit Sub
        Model.CurrentSubject = CStr(lstメール.SelectedItem)
        txtSubject.Text = Model.CurrentMail.Subject
        txtBody.Text = Model.CurrentMail.Body
    End Sub

    Private Sub btn追加_Click(sender As Object, e As EventArgs) Handles btn追加.Click
        Model.Add(New オンライン購入者への送信メール With {.Subject = txtSubject.Text, .Body = txtBody.Text})
        lstメール_バインド()
    End Sub

    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        Model.Update(New オンライン購入者への送信メール With {.Subject = txtSubject.Text, .Body = txtBody.Text})
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click
        Model.Delete(txtSubject.Text)
        lstメール_バインド()
    End Sub

    Private Sub btn送信_Click(sender As Object, e As EventArgs) Handles btn送信.Click
        Dim mail = Model.CurrentMail
        If mail Is Nothing Then Exit Sub
        Dim f As New オンライン購入者用シリアルNO発行
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim 製品ID = CInt(f.cmb製品.SelectedValue), 備考 = f.txtMemo.Text
        ' One serial of one licence; an online buyer has no customer entry (販売先ID 0) and no price here.
        Dim c = 再試行(Function() scr.RunFunc(Of シリアル())(Function(NID, NPWD) DalrorioCloud.Service.Publishシリアル(NID, NPWD, 1, 10, 製品ID, 1, 0, 0, 備考, False), "シリアルNOを発行しています"))
        If c Is Nothing OrElse c.Length = 0 Then Exit Sub
        Dim body = mail.Body.Replace("[シリアルNO]", c(0).シリアルNO_表示用).Replace("[製品名]", Dalrorio.製品マスターc.FindBy製品ID(製品ID)?.製品名)
        Dim info As New psService.InfomationOfMail With {.To_ = {txt宛先.Text}, .Cc = {}, .Bcc = {}, .Subject = mail.Subject, .Body = body, .Memo = 備考}
        再試行(Sub() scr.RunSub4(Of psService.InfomationOfMail, Boolean, Boolean, String)(AddressOf psApp.Service.SendMailWithDotNet, info, True, True, "", "メールを送信しています"))
        MsgBox(txt宛先.Text & vbCrLf & "にメールを送信しました")
    End Sub
End Class
