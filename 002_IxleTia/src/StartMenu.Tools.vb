' Tools the start menu, the co-op menu and the study plan open and no file held. Each is a small form built in
' code that lists (and where the service contract has the operation, edits) the data its name and callers imply.

''' <summary>
''' Layout the tools below share: a list of rows (the row's object in Tag), the selected object in a property
''' grid on the right, the buttons at the bottom. 再読み込み fills the list on Load.
''' </summary>
Public Class ps一覧ツールBase
    Inherits Form

    Protected WithEvents lv As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
    Protected grid As New PropertyGrid With {.Dock = DockStyle.Right, .Width = 320, .ToolbarVisible = False}
    Protected pnButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .AutoSize = True, .MinimumSize = New Size(0, 36)}
    Protected scr As New ServiceClientRun

    Protected Sub New(ByVal title As String, ParamArray columns() As String)
        Text = title
        Size = New Size(960, 520)
        StartPosition = FormStartPosition.CenterScreen
        For Each c In columns
            lv.Columns.Add(c, 110)
        Next
        Controls.Add(lv)
        Controls.Add(grid)
        Controls.Add(pnButtons)
    End Sub

    Protected Sub AddButton(ByVal caption As String, ByVal onClick As Action)
        Dim b As New Button With {.Text = caption, .AutoSize = True}
        AddHandler b.Click, Sub() onClick()
        pnButtons.Controls.Add(b)
    End Sub

    Protected Sub AddRow(ByVal tag As Object, ParamArray values() As Object)
        lv.Items.Add(New ListViewItem(values.Select(Function(v) If(v Is Nothing, "", v.ToString)).ToArray) With {.Tag = tag})
    End Sub

    Protected Function Selected(Of T)() As T()
        Return lv.SelectedItems.Cast(Of ListViewItem).Select(Function(x) DirectCast(x.Tag, T)).ToArray
    End Function

    Private Sub lv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv.SelectedIndexChanged
        grid.SelectedObject = If(lv.SelectedItems.Count = 1, lv.SelectedItems(0).Tag, Nothing)
    End Sub

    Private Sub ps一覧ツールBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        再読み込み()
    End Sub

    Protected Overridable Sub 再読み込み()
    End Sub

    Protected Sub CSV出力(ByVal ファイル名 As String)
        Dim path = CommonCode.CSV出力先を取得(ファイル名)
        If path <> "" Then CommonCode.ExportCSVFromListViewItems(lv, path)
    End Sub
End Class

''' <summary>
''' Shared (recruited-question) subjects: the 共有問題 of each subject whose 科目マスター.共有科目 is set, read with
''' Get共有問題By科目ID. Anyone can fetch a question's Office file from the sharedsubjects container and open it;
''' the staff form (スタッフ専用) also uploads the local files. The cloud contract has no operation that changes a
''' 共有問題, so its status is shown, not edited.
''' </summary>
Public Class 共有科目ツール
    Inherits ps一覧ツールBase

    Private ReadOnly cmb科目 As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}

    Public Sub New(ByVal スタッフ専用 As Boolean)
        MyBase.New("共有科目ツール" & If(スタッフ専用, "（スタッフ専用）", ""), "共有問題ID", "問題ID", "Office", "ステータス", "スクール名", "管理者名", "提出日", "学習内容", "ローカル")
        Controls.Add(cmb科目)
        For Each k As 科目 In Dalrorio.科目c.Where(Function(x) x.科目マスター IsNot Nothing AndAlso x.科目マスター.共有科目)
            cmb科目.Items.Add(k.科目ID)
        Next
        AddHandler cmb科目.SelectedIndexChanged, Sub() 再読み込み()
        AddButton("ダウンロードして開く", AddressOf ダウンロードして開く)
        If スタッフ専用 Then AddButton("アップロード", AddressOf アップロード)
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        If cmb科目.SelectedItem Is Nothing Then
            If cmb科目.Items.Count > 0 Then cmb科目.SelectedIndex = 0
            Exit Sub
        End If
        Dim c = scr.RunFunc1(Of String, DalrorioCloudService.共有問題())(AddressOf DalrorioCloud.Service.Get共有問題By科目ID, CStr(cmb科目.SelectedItem), "共有問題を取得しています")
        For Each q In If(c, {})
            AddRow(q, q.共有問題ID, q.問題ID, q.Office区分, q.ステータス, q.スクール名, q.管理者名, q.提出日, q.学習内容, IO.File.Exists(q.Officeファイル_ローカルパス))
        Next
    End Sub

    Private Sub ダウンロードして開く()
        For Each q In Selected(Of DalrorioCloudService.共有問題)()
            If Not IO.File.Exists(q.Officeファイル_ローカルパス) Then DalrorioCloud.DownloadFileFromBlob(DalrorioCloudContainerType.sharedsubjects, q.Officeファイル名, q.Officeファイル_ローカルパス)
            Process.Start(q.Officeファイル_ローカルパス)
        Next
        再読み込み()
    End Sub

    Private Sub アップロード()
        For Each q In Selected(Of DalrorioCloudService.共有問題)().Where(Function(x) IO.File.Exists(x.Officeファイル_ローカルパス))
            DalrorioCloud.UploadFileToBlob(DalrorioCloudContainerType.sharedsubjects, q.Officeファイル名, q.Officeファイル_ローカルパス)
        Next
    End Sub
End Class

''' <summary>
''' A group of schools: its schools (Getグループスクール) and their courses with user counts (Getグループコース).
''' Without a group given, the groups of the logged-in administrator (GetグループBy管理者ID) are offered.
''' グループポイントサマリー has no members in the contract, so no points are shown.
''' </summary>
Public Class psグループツール
    Inherits ps一覧ツールBase

    Private m_グループ As psService.グループ
    Private ReadOnly cmbグループ As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "グループ名"}

    Public Sub New(ByVal グループ As psService.グループ)
        MyBase.New("グループツール", "スクールID", "スクール名", "コースID", "コース名", "利用者数")
        m_グループ = グループ
        Controls.Add(cmbグループ)
        AddHandler cmbグループ.SelectedIndexChanged, Sub()
                                                     m_グループ = DirectCast(cmbグループ.SelectedItem, psService.グループ)
                                                     再読み込み()
                                                 End Sub
        AddButton("CSV出力", Sub() CSV出力("グループ"))
    End Sub

    Protected Overrides Sub 再読み込み()
        If m_グループ Is Nothing Then
            If cmbグループ.Items.Count > 0 OrElse psApp.管理者 Is Nothing Then Exit Sub
            Dim g = scr.RunFunc1(Of Integer, psService.グループ())(AddressOf psApp.Service.GetグループBy管理者ID, psApp.管理者.管理者ID, "グループを取得しています")
            If g IsNot Nothing AndAlso g.Length > 0 Then cmbグループ.Items.AddRange(g) : cmbグループ.SelectedIndex = 0
            Exit Sub
        End If
        lv.Items.Clear()
        Text = "グループツール：" & m_グループ.グループ名
        Dim schools = If(scr.RunFunc1(Of Integer, psService.グループスクール())(AddressOf psApp.Service.Getグループスクール, m_グループ.グループID, "グループを取得しています"), {})
        Dim courses = If(scr.RunFunc1(Of Integer, psService.グループコース())(AddressOf psApp.Service.Getグループコース, m_グループ.グループID, ""), {})
        For Each s In schools
            AddRow(s, s.スクールID, s.スクール名)
            For Each c In courses.Where(Function(x) x.スクールID = s.スクールID)
                AddRow(c, c.スクールID, s.スクール名, c.コースID, c.コース名, c.利用者数)
            Next
        Next
    End Sub
End Class

''' <summary>
''' Attendance for the administrator's school: loads 出席管理Model (講座, 単元, 講座単元, 講座単元利用者) and lists each
''' 講座単元 with its sign-ups and attendance. Adds 講座/単元 (name asked), sets a 講座単元's date and capacity through
''' 講座単元設定, deletes 講座単元, and marks the sign-ups of a 講座単元 present (AddRange講座単元利用者, the only write
''' operation the contract has for them).
''' </summary>
Public Class 講座管理
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("出席管理", "講座単元ID", "講座名", "単元名", "開催日時", "定員", "申込数", "出席数", "出席率", "残り定員数")
        AddButton("講座を追加", Sub() 追加("講座名"))
        AddButton("単元を追加", Sub() 追加("単元名"))
        AddButton("講座単元を設定", AddressOf 講座単元を設定)
        AddButton("講座単元を削除", AddressOf 講座単元を削除)
        AddButton("出席にする", AddressOf 出席にする)
        AddButton("CSV出力", Sub() CSV出力("出席管理"))
    End Sub

    Friend Shared Sub 出席管理Modelを読み込む(ByVal scr As ServiceClientRun)
        Dim id = psApp.スクールID
        出席管理Model.講座c = If(scr.RunFunc1(Of String, psService.講座())(AddressOf psApp.Service.Get講座, id, "講座を取得しています"), {})
        出席管理Model.単元c = If(scr.RunFunc1(Of String, psService.単元())(AddressOf psApp.Service.Get単元, id, ""), {})
        出席管理Model.講座単元c = If(scr.RunFunc1(Of String, psService.講座単元())(AddressOf psApp.Service.Get講座単元, id, ""), {})
        出席管理Model.講座単元利用者cAll = If(scr.RunFunc1(Of String, psService.講座単元利用者())(AddressOf psApp.Service.Get講座単元利用者, id, ""), {})
    End Sub

    Friend Shared Function 名前(ByVal 講座単元 As psService.講座単元) As String()
        Return {出席管理Model.講座c.Where(Function(x) x.講座ID = 講座単元.講座ID).Select(Function(x) x.講座名).FirstOrDefault,
                出席管理Model.単元c.Where(Function(x) x.単元ID = 講座単元.単元ID).Select(Function(x) x.単元名).FirstOrDefault}
    End Function

    Protected Overrides Sub 再読み込み()
        出席管理Modelを読み込む(scr)
        lv.Items.Clear()
        For Each k In 出席管理Model.講座単元c.OrderBy(Function(x) x.開催日時)
            Dim n = 名前(k)
            AddRow(k, k.講座単元ID, n(0), n(1), k.開催日時, If(k.定員を設定する, k.定員, Nothing), k.申込数, k.出席数, k.出席率, k.残り定員数)
        Next
    End Sub

    Private Sub 追加(ByVal 項目 As String)
        Dim name = InputBox(項目 & "を入力してください", Text)
        If name = "" Then Exit Sub
        If 項目 = "講座名" Then
            scr.RunFunc1(Of psService.講座, psService.講座)(AddressOf psApp.Service.Add講座, New psService.講座 With {.スクールID = psApp.スクールID, .講座名 = name}, "登録しています")
        Else
            scr.RunFunc1(Of psService.単元, psService.単元)(AddressOf psApp.Service.Add単元, New psService.単元 With {.スクールID = psApp.スクールID, .単元名 = name}, "登録しています")
        End If
        再読み込み()
    End Sub

    ''' <summary>The 講座 is picked with 一括申込講座選択 and the 単元 from a list; an existing 講座単元 is updated.</summary>
    Private Sub 講座単元を設定()
        Dim 講座単元ID As String
        If lv.SelectedItems.Count = 1 Then
            講座単元ID = lv.SelectedItems(0).Text
        Else
            Dim 講座選択 As New 一括申込講座選択
            If 講座選択.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim 単元選択 As New リストSelecter
            単元選択.Text = "単元"
            単元選択.listリスト.Columns.Add("単元ID", 0)
            単元選択.listリスト.Columns.Add("単元名", 250)
            For Each t In 出席管理Model.単元c
                単元選択.listリスト.Items.Add(New ListViewItem({CStr(t.単元ID), t.単元名}))
            Next
            If 単元選択.ShowDialog() <> DialogResult.OK Then Exit Sub
            講座単元ID = 講座選択.lv講座.SelectedItems(0).Text & "." & 単元選択.listリスト.SelectedItems(0).Text
        End If
        Dim f As New 講座単元設定(講座単元ID)
        If f.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim k As New psService.講座単元 With {
            .スクールID = psApp.スクールID, .講座ID = f.講座ID, .単元ID = f.単元ID,
            .開催日時 = f.開催日.Value.Date.AddHours(CInt(f.cmb時.SelectedItem)).AddMinutes(CInt(f.cmb分.SelectedItem)),
            .定員を設定する = f.ck定員を設定する.Checked, .定員 = If(f.ck定員を設定する.Checked, CInt(f.txt定員.Text), CType(Nothing, Integer?))}
        If f.講座単元 Is Nothing Then
            scr.RunFunc1(Of psService.講座単元, psService.講座単元)(AddressOf psApp.Service.Add講座単元, k, "登録しています")
        Else
            scr.RunSub1(Of psService.講座単元)(AddressOf psApp.Service.Update講座単元, k, "更新しています")
        End If
        再読み込み()
    End Sub

    Private Sub 講座単元を削除()
        Dim ids = Selected(Of psService.講座単元)().Select(Function(x) x.講座単元ID).ToArray
        If ids.Length = 0 OrElse MsgBox("選択した講座単元を削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        scr.RunSub1(Of String())(AddressOf psApp.Service.Delete講座単元, ids, "削除しています")
        再読み込み()
    End Sub

    ''' <summary>Lists the sign-ups of the selected 講座単元; the checked ones are stored as present, the others as absent.</summary>
    Private Sub 出席にする()
        If lv.SelectedItems.Count <> 1 Then Exit Sub
        Dim k = DirectCast(lv.SelectedItems(0).Tag, psService.講座単元)
        Dim 申込 = 出席管理Model.講座単元利用者cAll.Where(Function(x) x.講座ID = k.講座ID AndAlso x.単元ID = k.単元ID).ToArray
        Dim d As New リストSelecter
        d.Text = "出席"
        d.listリスト.CheckBoxes = True
        d.listリスト.Columns.Add("利用者ID", 150)
        For Each u In 申込
            d.listリスト.Items.Add(New ListViewItem(CStr(u.利用者ID)) With {.Checked = If(u.出席, False), .Tag = u})
        Next
        d.すべて選択()
        If 申込.Length = 0 OrElse d.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each item As ListViewItem In d.listリスト.Items
            DirectCast(item.Tag, psService.講座単元利用者).出席 = item.Checked
        Next
        scr.RunFunc1(Of psService.講座単元利用者(), psService.講座単元利用者())(AddressOf psApp.Service.AddRange講座単元利用者, 申込, "登録しています")
        再読み込み()
    End Sub
End Class

''' <summary>
''' Sign-up for attendance: the 講座単元 of the user's school, with the user's own sign-ups marked. 申込む adds a
''' 講座単元利用者 for the user unless the 講座単元 is full. The contract has no operation to cancel a sign-up.
''' </summary>
Public Class 受講申込
    Inherits ps一覧ツールBase

    ''' <summary>Who opens the form; the start menu opens it for the logged-in user only.</summary>
    Public Enum Invoker
        利用者
    End Enum

    Public Sub New(ByVal invoker As Invoker)
        MyBase.New("受講申込", "講座単元ID", "講座名", "単元名", "開催日時", "残り定員数", "申込済", "出席")
        AddButton("申込む", AddressOf 申込む)
    End Sub

    Private m_自分 As psService.講座単元利用者() = {}

    Protected Overrides Sub 再読み込み()
        講座管理.出席管理Modelを読み込む(scr)
        m_自分 = If(scr.RunFunc1(Of Integer, psService.講座単元利用者())(AddressOf psApp.Service.Get講座単元利用者By利用者ID, psApp.利用者.利用者ID, ""), {})
        lv.Items.Clear()
        For Each k In 出席管理Model.講座単元c.OrderBy(Function(x) x.開催日時)
            Dim n = 講座管理.名前(k)
            Dim 自分 = m_自分.FirstOrDefault(Function(x) x.講座ID = k.講座ID AndAlso x.単元ID = k.単元ID)
            AddRow(k, k.講座単元ID, n(0), n(1), k.開催日時, k.残り定員数, 自分 IsNot Nothing, If(自分 Is Nothing, Nothing, 自分.出席))
        Next
    End Sub

    Private Sub 申込む()
        Dim c = Selected(Of psService.講座単元)().Where(Function(k) Not m_自分.Any(Function(x) x.講座ID = k.講座ID AndAlso x.単元ID = k.単元ID)).ToArray
        If c.Any(Function(k) k.残り定員数.HasValue AndAlso k.残り定員数.Value <= 0) Then
            MsgBox("定員に達している講座単元があります")
            Exit Sub
        End If
        If c.Length = 0 Then Exit Sub
        Dim r = c.Select(Function(k) New psService.講座単元利用者 With {.講座ID = k.講座ID, .単元ID = k.単元ID, .利用者ID = psApp.利用者.利用者ID}).ToArray
        scr.RunFunc1(Of psService.講座単元利用者(), psService.講座単元利用者())(AddressOf psApp.Service.AddRange講座単元利用者, r, "申し込んでいます")
        再読み込み()
    End Sub
End Class

''' <summary>
''' The mail-support message texts (GetMailMessages): add, edit in the grid and save (UpdateMailMessage), delete.
''' </summary>
Public Class psメールサポート管理ツール
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("メールサポート管理ツール", "メールメッセージID", "Subject", "Body")
        AddButton("追加", Sub()
                            ' The new message's ID: the lowest number not yet used ("1", "2", …; the mail support asks for them by number).
                            Dim ids = lv.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).ToArray
                            Dim id = CStr(Enumerable.Range(1, ids.Length + 1).First(Function(n) Not ids.Contains(CStr(n))))
                            scr.RunSub1(Of psService.メールメッセージ)(AddressOf psApp.Service.AddMailMessage, New psService.メールメッセージ With {.メールメッセージID = id, .Subject = "", .Body = ""}, "登録しています")
                            再読み込み()
                        End Sub)
        AddButton("保存", Sub()
                            For Each m In Selected(Of psService.メールメッセージ)()
                                scr.RunSub1(Of psService.メールメッセージ)(AddressOf psApp.Service.UpdateMailMessage, m, "更新しています")
                            Next
                            再読み込み()
                        End Sub)
        AddButton("削除", Sub()
                            Dim ids = Selected(Of psService.メールメッセージ)().Select(Function(x) x.メールメッセージID).ToArray
                            If ids.Length = 0 OrElse MsgBox("削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
                            scr.RunSub1(Of String())(AddressOf psApp.Service.DeleteMailMessages, ids, "削除しています")
                            再読み込み()
                        End Sub)
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        For Each m In If(scr.RunFunc(Of psService.メールメッセージ())(AddressOf psApp.Service.GetMailMessages, "取得しています"), {})
            AddRow(m, m.メールメッセージID, m.Subject, m.Body)
        Next
    End Sub
End Class

''' <summary>
''' The manual files: for each マニュアル区分, the .docx/.pdf files under the local manual folder
''' (マニュアルManager.マニュアルフォルダパス, chosen here). Open a file, or upload a PDF to the manual container
''' under its name without the version part ("手順.3.pdf" → "手順.pdf"), the cloud path マニュアル.マニュアルクラウドパス
''' reads. The service contract has no operation for the マニュアル list itself.
''' </summary>
Public Class psマニュアル管理
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("マニュアル管理", "マニュアル区分", "ファイル名", "更新日時", "パス")
        AddButton("フォルダを指定", Sub()
                                   Dim d As New FolderBrowserDialog With {.SelectedPath = マニュアルManager.マニュアルフォルダパス}
                                   If d.ShowDialog() = DialogResult.OK Then マニュアルManager.マニュアルフォルダパス = d.SelectedPath : 再読み込み()
                               End Sub)
        AddButton("開く", Sub()
                            For Each f In Selected(Of String)()
                                Process.Start(f)
                            Next
                        End Sub)
        AddButton("PDFをアップロード", AddressOf アップロード)
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        Dim root = マニュアルManager.マニュアルフォルダパス
        If root = "" Then Exit Sub
        For Each 区分 In マニュアルManager.マニュアル区分.Where(Function(x) IO.Directory.Exists(IO.Path.Combine(root, x)))
            For Each f In IO.Directory.GetFiles(IO.Path.Combine(root, 区分)).Where(Function(x) x.EndsWith(".docx") OrElse x.EndsWith(".pdf"))
                AddRow(f, 区分, IO.Path.GetFileName(f), IO.File.GetLastWriteTime(f), f)
            Next
        Next
    End Sub

    Private Sub アップロード()
        For Each f In Selected(Of String)().Where(Function(x) x.EndsWith(".pdf"))
            Dim blob = IO.Path.GetFileName(f).Split("."c)(0) & ".pdf"
            DalrorioCloud.UploadFileToBlob(DalrorioCloudContainerType.manual, blob, f)
        Next
        MsgBox("アップロードしました")
    End Sub
End Class

''' <summary>
''' R&amp;D learning-question log (1): the 学習問題ログ of the chosen subjects in the given schools
''' (Get学習問題ログ_科目ID_スクールID), listed and written to CSV.
''' </summary>
Public Class ps研究開発_学習問題ログ_条件
    Inherits ps一覧ツールBase

    Protected ReadOnly txt科目ID As New TextBox With {.Width = 200}
    Protected ReadOnly txtスクールID As New TextBox With {.Width = 200}
    Protected ReadOnly cmb条件 As New ComboBox With {.Width = 160, .DropDownStyle = ComboBoxStyle.DropDownList}

    Public Sub New()
        Me.New("研究開発：学習問題ログ")
    End Sub

    Protected Sub New(ByVal title As String)
        MyBase.New(title, "利用者ID", "科目ID", "問題ID", "正答数", "誤答数", "解説数", "問題時間_秒")
        pnButtons.Controls.Add(New Label With {.Text = "科目ID（,区切り）", .AutoSize = True})
        pnButtons.Controls.Add(txt科目ID)
        pnButtons.Controls.Add(New Label With {.Text = "スクールID（,区切り）", .AutoSize = True})
        pnButtons.Controls.Add(txtスクールID)
        AddButton("取得", AddressOf 取得)
        AddButton("CSV出力", Sub() CSV出力("学習問題ログ"))
    End Sub

    Protected Overridable Function ログ取得(ByVal 科目ID() As String, ByVal スクールID() As String) As psService.学習問題ログ()
        Return scr.RunFunc2(Of String(), String(), psService.学習問題ログ())(AddressOf psApp.Service.Get学習問題ログ_科目ID_スクールID, 科目ID, スクールID, "学習問題ログを取得しています")
    End Function

    Private Sub 取得()
        Dim s = Function(t As String) t.Split(","c).Select(Function(x) x.Trim).Where(Function(x) x <> "").ToArray
        lv.Items.Clear()
        For Each r In If(ログ取得(s(txt科目ID.Text), s(txtスクールID.Text)), {})
            AddRow(r, r.利用者ID, r.科目ID, r.問題ID, r.正答数, r.誤答数, r.解説数, r.問題時間_秒)
        Next
    End Sub
End Class

''' <summary>
''' R&amp;D learning-question log (2): the same list narrowed to the rows with no explanation viewed and either one
''' judgement (Get学習問題ログ_解説数0判定数1) or no wrong answer (Get学習問題ログ_解説数0誤答数0).
''' </summary>
Public Class ps研究開発_学習問題ログ_条件2
    Inherits ps研究開発_学習問題ログ_条件

    Public Sub New()
        MyBase.New("研究開発：学習問題ログ2")
        cmb条件.Items.AddRange({"解説数0・判定数1", "解説数0・誤答数0"})
        cmb条件.SelectedIndex = 0
        pnButtons.Controls.Add(cmb条件)
        pnButtons.Controls.SetChildIndex(cmb条件, 4)
    End Sub

    Protected Overrides Function ログ取得(ByVal 科目ID() As String, ByVal スクールID() As String) As psService.学習問題ログ()
        If cmb条件.SelectedIndex = 0 Then
            Return scr.RunFunc2(Of String(), String(), psService.学習問題ログ())(AddressOf psApp.Service.Get学習問題ログ_解説数0判定数1, 科目ID, スクールID, "学習問題ログを取得しています")
        End If
        Return scr.RunFunc2(Of String(), String(), psService.学習問題ログ())(AddressOf psApp.Service.Get学習問題ログ_解説数0誤答数0, 科目ID, スクールID, "学習問題ログを取得しています")
    End Function
End Class

''' <summary>
''' Coupons: the coupons whose IDs are entered (GetCouponsByID), edited in the grid and saved (UpdateCoupon). The
''' contract has no operation that lists all coupons or issues new ones.
''' </summary>
Public Class psクーポン管理
    Inherits ps一覧ツールBase

    Private ReadOnly txtクーポンID As New TextBox With {.Width = 300}

    Public Sub New()
        MyBase.New("クーポン管理", "クーポンID", "スクール名", "担当者名", "メールアドレス", "契約日数", "発行日", "利用済", "利用日", "備考")
        pnButtons.Controls.Add(New Label With {.Text = "クーポンID（,区切り）", .AutoSize = True})
        pnButtons.Controls.Add(txtクーポンID)
        AddButton("検索", AddressOf 再読み込み)
        AddButton("保存", Sub()
                            Dim c = Selected(Of psService.CouponData)()
                            If c.Length > 0 Then scr.RunSub1(Of psService.CouponData())(AddressOf psApp.Service.UpdateCoupon, c, "更新しています")
                            再読み込み()
                        End Sub)
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        Dim ids = txtクーポンID.Text.Split(","c).Select(Function(x) x.Trim).Where(Function(x) x <> "").ToArray
        If ids.Length = 0 Then Exit Sub
        For Each c In If(scr.RunFunc1(Of String(), psService.CouponData())(AddressOf psApp.Service.GetCouponsByID, ids, "取得しています"), {})
            AddRow(c, c.クーポンID, c.スクール名, c.担当者名, c.メールアドレス, c.契約日数, c.発行日, c.利用済, c.利用日, c.備考)
        Next
    End Sub
End Class

''' <summary>
''' Subject versions: each installed subject's content version (Version) and data version from its last sync
''' (SubjectVersion), and the count of 科目バージョン the cloud returns (Get科目バージョン; the contract gives that
''' type no members, so there is nothing more of it to show).
''' </summary>
Public Class 科目バージョン管理
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("科目バージョン管理", "科目ID", "科目名", "Version", "SubjectVersion", "SubjectSyncTimeLocal")
        AddButton("CSV出力", Sub() CSV出力("科目バージョン"))
    End Sub

    Protected Overrides Sub 再読み込み()
        lv.Items.Clear()
        For Each k As 科目 In Dalrorio.科目c
            AddRow(k, k.科目ID, If(k.科目マスター Is Nothing, "", k.科目マスター.科目名), k.Version, k.SubjectVersion, k.SubjectSyncTimeLocal)
        Next
        Dalrorio.科目バージョンc = scr.RunFunc(Of DalrorioCloudService.科目バージョン())(AddressOf DalrorioCloud.Service.Get科目バージョン, "")
        Text = "科目バージョン管理（クラウド：" & If(Dalrorio.科目バージョンc, {}).Length & "）"
    End Sub
End Class

''' <summary>
''' University co-op staff within the logged-in staff member's scope (Get大学生協スタッフ by 事業連合/会員生協):
''' add, edit in the grid and save, delete.
''' </summary>
Public Class ps大学生協スタッフ管理
    Inherits ps一覧ツールBase

    Public Sub New()
        MyBase.New("大学生協スタッフ管理", "ID", "ログインID", "氏名", "区分", "事業連合", "会員生協", "管理者権限")
        Dim 自分 = Dalrorio.CATManager.大学生協スタッフ
        AddButton("追加", Sub()
                            Dim s As New psService.大学生協スタッフ With {.事業連合 = 自分.事業連合, .会員生協 = 自分.会員生協, .大学生協スタッフ区分 = 自分.大学生協スタッフ区分, .管理者権限 = False}
                            s.ログインID = InputBox("ログインIDを入力してください", Text)
                            If s.ログインID = "" Then Exit Sub
                            scr.RunFunc1(Of psService.大学生協スタッフ, psService.大学生協スタッフ)(AddressOf psApp.Service.Add大学生協スタッフ, s, "登録しています")
                            再読み込み()
                        End Sub)
        AddButton("保存", Sub()
                            For Each s In Selected(Of psService.大学生協スタッフ)()
                                scr.RunSub1(Of psService.大学生協スタッフ)(AddressOf psApp.Service.Update大学生協スタッフ, s, "更新しています")
                            Next
                            再読み込み()
                        End Sub)
        AddButton("削除", Sub()
                            Dim c = Selected(Of psService.大学生協スタッフ)()
                            If c.Length = 0 OrElse MsgBox("削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
                            For Each s In c
                                scr.RunSub1(Of Integer)(AddressOf psApp.Service.Delete大学生協スタッフ, s.大学生協スタッフID, "削除しています")
                            Next
                            再読み込み()
                        End Sub)
    End Sub

    Protected Overrides Sub 再読み込み()
        Dim 自分 = Dalrorio.CATManager.大学生協スタッフ
        lv.Items.Clear()
        For Each s In If(scr.RunFunc2(Of String, String, psService.大学生協スタッフ())(AddressOf psApp.Service.Get大学生協スタッフ, 自分.事業連合, 自分.会員生協, "取得しています"), {})
            AddRow(s, s.大学生協スタッフID, s.ログインID, s.氏名, s.大学生協スタッフ区分, s.事業連合, s.会員生協, s.管理者権限)
        Next
    End Sub
End Class

Partial Public Class ps学習計画
    ''' <summary>
    ''' Lists psApp.学習計画c (newest first) in lv学習計画 and selects the plan with 学習計画ID (none when Nothing).
    ''' </summary>
    Private Sub lv学習計画バインド(ByVal 学習計画ID As Integer?)
        If lv学習計画.Columns.Count = 0 Then
            lv学習計画.Columns.Add("学習計画ID", 0)
            lv学習計画.Columns.Add("作成日", 100)
            lv学習計画.Columns.Add("提出済", 60)
            lv学習計画.Columns.Add("提出日", 100)
        End If
        lv学習計画.Items.Clear()
        For Each k In psApp.学習計画c.OrderByDescending(Function(x) x.作成日)
            Dim lvi As New ListViewItem({CStr(k.学習計画ID), Format(k.作成日, "yyyy/MM/dd"), If(If(k.提出済, False), "✓", ""), Format(k.提出日, "yyyy/MM/dd")})
            lvi.Selected = 学習計画ID.HasValue AndAlso k.学習計画ID = 学習計画ID.Value
            lv学習計画.Items.Add(lvi)
        Next
        lbl学習計画がありません.Visible = lv学習計画.Items.Count = 0
    End Sub
End Class
