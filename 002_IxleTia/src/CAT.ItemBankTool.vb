Imports System.IO

''' <summary>
''' 研究開発：CAT科目のアイテムバンク（アイテムの識別力・難易度など）をクラウドで編集し、
''' CAT試験を疑似的な受験者でシミュレーションする。
''' </summary>
Partial Public Class ps研究開発_アイテムバンク

    ''' <summary>アイテムバンク一覧で選ばれている科目ID</summary>
    Public ReadOnly Property 科目ID As String
        Get
            ' The first selected row's text is the subject ID. With nothing selected this is
            ' Nothing, and the menus and handlers check for that before acting.
            Return If(lvアイテムバンク.SelectedItems.Count = 0, Nothing, lvアイテムバンク.SelectedItems(0).Text)
        End Get
    End Property

    Private ReadOnly Property シミュレーション設定ファイル As String
        Get
            ' Shares the CATLog folder with the analysis tools' cached downloads.
            Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
            Dalrorio.GetDirectory(フォルダ)
            Return フォルダ + "\CATSimulationSettings.xml"
        End Get
    End Property

    ''' <summary>シミュレーション設定の名前と、その既定値（デザイナーの値）</summary>
    Private Function 設定コントロール() As Dictionary(Of Control, String)
        ' Keys are the controls and values their defaults. For a GroupBox the value is the name of
        ' the radio button to select. Both 設定を画面に and 画面の設定 walk this dictionary, so a control
        ' added here is both saved and restored.
        Return New Dictionary(Of Control, String) From {{txt人数, "10"}, {txt桁数, "4"}, {txt項目数, "25"}, {txt収束値, "0.001"}, {cmb真の能力, "1"}, {txt開始能力値, "0"},
            {ck項目数, "False"}, {ck収束値, "False"}, {ck開始能力値を指定, "False"}, {gbアイテムバンク, "rbアイテムバンク"}, {gb項目への反応方法, "rbランダム"}, {gb表示内容, "rb能力"}}
    End Function

    Private Sub 設定を画面に(ByVal 設定 As Dictionary(Of String, String))
        For Each kv In 設定コントロール()
            ' A name missing from the saved dictionary falls back to the default, so an empty
            ' dictionary puts every control back to its default.
            Dim v = CommonCode.GetItemFromDictionary(設定, kv.Key.Name, kv.Value)
            If TypeOf kv.Key Is CheckBox Then
                ' Checkbox values are stored as "True"/"False", the same text CStr gives in 画面の設定,
                ' so Boolean.Parse reads them back.
                DirectCast(kv.Key, CheckBox).Checked = Boolean.Parse(v)
            ElseIf TypeOf kv.Key Is GroupBox Then
                CommonCode.グループボックス選択項目設定(DirectCast(kv.Key, GroupBox), v)
            Else
                kv.Key.Text = v
            End If
        Next
    End Sub

    Private Function 画面の設定() As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For Each c In 設定コントロール().Keys
            d(c.Name) = If(TypeOf c Is CheckBox, CStr(DirectCast(c, CheckBox).Checked), If(TypeOf c Is GroupBox, CommonCode.グループボックス選択項目取得(DirectCast(c, GroupBox)), c.Text))
        Next
        Return d
    End Function

#Region "アイテムバンク"
    ''' <summary>CAT科目（科目マスターのCAT）のアイテムバンクを並べ、前回のシミュレーション設定を読む</summary>
    Private Sub ps研究開発_アイテムバンク_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        lvアイテムItemSorter = New ListViewItemComparer : lvアイテム.ListViewItemSorter = lvアイテムItemSorter
        ' Lists the subjects flagged CAT. If there are none, subject 50001 is offered with a blank
        ' name.
        Dim banks = Dalrorio.科目マスターc.Where(Function(x) x.CAT).Select(Function(x) New Object() {x.科目ID, x.科目名}).ToList
        If banks.Count = 0 Then banks.Add(New Object() {"50001", ""})
        ListViewに表示(lvアイテムバンク, {"科目ID", "科目名"}, banks)
        ' Loads the last saved settings, or an empty dictionary so every control shows its
        ' default.
        CATSimulationSettings = If(File.Exists(シミュレーション設定ファイル), CommonCode.DataContract非シリアル化(Of Dictionary(Of String, String))(シミュレーション設定ファイル), New Dictionary(Of String, String))
        設定を画面に(CATSimulationSettings)
    End Sub

    ''' <summary>選んだ科目のアイテムと問題（学習内容・アプリケーション区分）をダウンロードする</summary>
    Private Sub lvアイテムバンク_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvアイテムバンク.SelectedIndexChanged
        ' Deselecting also raises this event with nothing selected, which is ignored.
        If 科目ID Is Nothing Then Exit Sub
        アイテムをダウンロード()
    End Sub

    Public Sub アイテムをダウンロード()
        Dim sr As New ServiceClientRun
        Do
            Try
                ' Items and questions are fetched inside one Try, so a failure in either repeats
                ' both until they succeed.
                m_アイテムバンク = sr.RunFunc1(Of String(), DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.GetRangeアイテムBy科目ID, {科目ID}, "アイテムをダウンロードしています")
                m_問題 = sr.RunFunc1(Of String(), DalrorioCloudService.QuestionData)(AddressOf DalrorioCloud.Service.GetRangeQuestionData, {科目ID}, "問題をダウンロードしています").問題
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        lblアイテム.Text = "科目：" & 科目ID
        lvアイテム_バインド()
    End Sub

    Private Function 問題(ByVal 問題ID As Integer) As DalrorioCloudService.問題
        ' Returns Nothing when questions were not downloaded or the ID has no question; callers
        ' use ?. on the result.
        Return If(m_問題, {}).FirstOrDefault(Function(x) x.問題ID = 問題ID)
    End Function

    ''' <summary>Office区分で選んだアイテム（すべて＝全部）</summary>
    Private ReadOnly Property 表示するアイテム As DalrorioCloudService.アイテム()
        Get
            ' The checked radio button's name without "rb" is the Office区分, e.g. rbExcel gives
            ' "Excel", and "すべて" keeps every item.
            Dim k = CommonCode.グループボックス選択項目取得(gbOffice区分).Replace("rb", "")
            Return If(m_アイテムバンク, {}).Where(Function(x) k = "すべて" OrElse x.Office区分 = k).OrderBy(Function(x) x.問題ID).ToArray
        End Get
    End Property

    Public Sub lvアイテム_バインド()
        ListViewに表示(lvアイテム, {"問題ID", "Office区分", "学習内容", "識別力", "難易度", "問題制限時間", "除外"},
            表示するアイテム.Select(Function(x) New Object() {x.問題ID, x.Office区分, 問題(x.問題ID)?.学習内容, x.識別力, x.難易度, x.問題制限時間, If(x.除外, False)}))
    End Sub

    Private Sub rbOffice区分_CheckedChanged(sender As Object, e As EventArgs) Handles rbWord.CheckedChanged, rbExcel.CheckedChanged, rbPowerPoint.CheckedChanged, rbすべて.CheckedChanged
        ' CheckedChanged fires for the button being unchecked too, so only the newly checked one
        ' rebinds, and only after a bank was downloaded.
        If DirectCast(sender, RadioButton).Checked AndAlso m_アイテムバンク IsNot Nothing Then lvアイテム_バインド()
    End Sub

    Private Sub lvアイテム_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvアイテム.ColumnClick
        ' Sets the sort column on the comparer before Sort() reorders the rows.
        lvアイテムItemSorter.Column = e.Column
        lvアイテム.Sort()
    End Sub

    Public ReadOnly Property 選択されたアイテム As DalrorioCloudService.アイテム()
        Get
            ' The first column holds 問題ID, so its text is parsed back to find the matching objects
            ' in m_アイテムバンク.
            Dim ids = lvアイテム.SelectedItems.Cast(Of ListViewItem).Select(Function(x) CInt(x.Text)).ToList
            Return If(m_アイテムバンク, {}).Where(Function(x) ids.Contains(x.問題ID)).ToArray
        End Get
    End Property

    Private Sub lvアイテム_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvアイテム.SelectedIndexChanged
        Dim x = 選択されたアイテム.FirstOrDefault
        If x Is Nothing Then Exit Sub
        Dim q = 問題(x.問題ID)
        txt問題ID.Text = x.問題ID : txtOffice区分.Text = x.Office区分
        ' アプリケーション区分 is shown by its enum name, and a missing question or value gives a blank.
        txt学習内容.Text = q?.学習内容 : txtアプリケーション区分.Text = If(q?.アプリケーション区分 Is Nothing, "", CType(q.アプリケーション区分.Value, アプリケーション区分).ToString)
        txt識別力.Text = $"{x.識別力}" : txt識別力誤差.Text = $"{x.識別力誤差}"
        txt難易度.Text = $"{x.難易度}" : txt難易度誤差.Text = $"{x.難易度誤差}"
        txt平均学習時間.Text = $"{x.平均学習時間_秒}" : txt問題制限時間.Text = $"{x.問題制限時間}"
        ' The source item is shown as "subject:question", or blank when there is none.
        txt元アイテム.Text = If(x.参照元の科目ID Is Nothing, "", x.参照元の科目ID & ":" & x.参照元の問題ID)
        ck除外.Checked = If(x.除外, False)
    End Sub

    Private Shared Function 数値(ByVal s As String) As Double?
        ' Non-numeric text, including blank, becomes Nothing, which clears optional fields.
        Return If(IsNumeric(s), CDbl(s), CType(Nothing, Double?))
    End Function

    ''' <summary>選んだアイテムを入力した値で更新する</summary>
    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        Dim x = 選択されたアイテム.FirstOrDefault
        If x Is Nothing Then MsgBox("アイテムを選択してください") : Exit Sub
        ' Only 識別力 and 難易度 must be numbers; blank errors, study time or time limit become Nothing.
        If Not IsNumeric(txt識別力.Text) OrElse Not IsNumeric(txt難易度.Text) Then MsgBox("識別力と難易度は数値で入力してください") : Exit Sub
        x.Office区分 = txtOffice区分.Text
        x.識別力 = 数値(txt識別力.Text) : x.識別力誤差 = 数値(txt識別力誤差.Text)
        x.難易度 = 数値(txt難易度.Text) : x.難易度誤差 = 数値(txt難易度誤差.Text)
        x.平均学習時間_秒 = If(IsNumeric(txt平均学習時間.Text), CInt(txt平均学習時間.Text), CType(Nothing, Integer?))
        x.問題制限時間 = If(IsNumeric(txt問題制限時間.Text), CInt(txt問題制限時間.Text), CType(Nothing, Integer?))
        ' x is the object held in m_アイテムバンク, so rebinding after the update shows the new values
        ' without a download.
        x.除外 = ck除外.Checked
        アイテムを更新({x})
    End Sub

    Private Sub アイテムを更新(ByVal items As DalrorioCloudService.アイテム())
        Dim sr As New ServiceClientRun
        Do
            Try
                ' Retried until the service accepts the update, then the list is rebound from the
                ' objects in memory.
                sr.RunSub1(Of DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.UpdateRangeアイテム, items, "アイテムを更新しています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        lvアイテム_バインド()
    End Sub

    Private Sub 除外を設定(ByVal 除外 As Boolean)
        Dim items = 選択されたアイテム
        If items.Length = 0 Then Exit Sub
        ' Changes the held objects in place before sending them, as btn更新 does.
        For Each x In items
            x.除外 = 除外
        Next
        アイテムを更新(items)
    End Sub

    Private Sub menu除外_Click(sender As Object, e As EventArgs) Handles menu除外.Click
        除外を設定(True)
    End Sub

    Private Sub menu除外取消_Click(sender As Object, e As EventArgs) Handles menu除外取消.Click
        除外を設定(False)
    End Sub

    ''' <summary>問題IDを指定してアイテムを加える（識別力1・難易度0、Office区分は選択中のもの）</summary>
    Private Sub menu新規_Click(sender As Object, e As EventArgs) Handles menu新規.Click
        If 科目ID Is Nothing Then MsgBox("アイテムバンクを選択してください") : Exit Sub
        Dim s = InputBox("問題IDを入力してください", "新規")
        If s = "" Then Exit Sub
        ' A non-numeric ID or one already in the bank is refused, so the add cannot create a
        ' duplicate 問題ID.
        If Not IsNumeric(s) OrElse m_アイテムバンク.Any(Function(x) x.問題ID = CInt(s)) Then MsgBox("問題IDが不適切です") : Exit Sub
        ' A new item takes the Office区分 of the current filter, or "" when すべて is selected.
        Dim k = CommonCode.グループボックス選択項目取得(gbOffice区分).Replace("rb", "")
        アイテムを追加({New DalrorioCloudService.アイテム With {.科目ID = 科目ID, .問題ID = CInt(s), .Office区分 = If(k = "すべて", "", k), .識別力 = 1, .難易度 = 0, .除外 = False}})
    End Sub

    Private Sub アイテムを追加(ByVal items As DalrorioCloudService.アイテム())
        Dim sr As New ServiceClientRun
        Do
            Try
                ' After adding, the bank is downloaded again so the list reflects the service's
                ' state.
                sr.RunFunc1(Of DalrorioCloudService.アイテム(), DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.AddRangeアイテム, items, "アイテムを追加しています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        アイテムをダウンロード()
    End Sub

    Private Sub menu削除_Click(sender As Object, e As EventArgs) Handles menu削除.Click
        Dim items = 選択されたアイテム
        ' Nothing happens when no item is selected or the confirmation is not OK.
        If items.Length = 0 OrElse MsgBox(items.Length & "件のアイテムを削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim sr As New ServiceClientRun
        Do
            Try
                sr.RunSub1(Of DalrorioCloudService.アイテム())(AddressOf DalrorioCloud.Service.DeleteRangeアイテム, items, "アイテムを削除しています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        アイテムをダウンロード()
    End Sub

    ''' <summary>CSV（問題ID,Office区分,識別力,難易度[,問題制限時間]、1行目は見出し）のアイテムを、あるものは更新し、ないものは加える</summary>
    Private Sub menuインポート_Click(sender As Object, e As EventArgs) Handles menuインポート.Click
        Dim f = CSVファイルを選ぶ()
        If f <> "" Then インポート(f)
    End Sub

    ''' <summary>アイテムバンクを選んでいれば、読み込むCSVファイルを選ばせる（選ばなければ""）</summary>
    Private Function CSVファイルを選ぶ() As String
        If 科目ID Is Nothing Then MsgBox("アイテムバンクを選択してください") : Return ""
        Dim d As New OpenFileDialog With {.Filter = "CSVファイル(*.csv)|*.csv"}
        Return If(d.ShowDialog(Me) = DialogResult.OK, d.FileName, "")
    End Function

    Public Sub インポート(ByVal ファイル As String)
        ' Skips the header line and keeps only rows with at least four fields and a numeric first
        ' field; other rows are dropped without notice.
        Dim rows = CommonCode.CSVToList_エンコード取得(ファイル).Skip(1).Where(Function(r) r.Length >= 4 AndAlso IsNumeric(r(0))).ToArray
        Dim items = rows.Select(Function(r) New DalrorioCloudService.アイテム With {.科目ID = 科目ID, .問題ID = CInt(r(0)), .Office区分 = r(1), .識別力 = 数値(r(2)), .難易度 = 数値(r(3)),
                                    .問題制限時間 = If(r.Length > 4 AndAlso IsNumeric(r(4)), CInt(r(4)), CType(Nothing, Integer?)), .除外 = False}).ToArray
        ' Rows whose 問題ID is already in the bank keep that item's 除外, since the CSV has no such
        ' column; new rows start with 除外 False.
        Dim 既存 = items.Where(Function(x) m_アイテムバンク.Any(Function(y) y.問題ID = x.問題ID)).ToArray
        For Each x In 既存
            x.除外 = m_アイテムバンク.First(Function(y) y.問題ID = x.問題ID).除外
        Next
        If 既存.Length > 0 Then アイテムを更新(既存)
        ' Except compares references, which works here because 既存 holds the same instances as
        ' items.
        Dim 新規 = items.Except(既存).ToArray
        ' アイテムを更新 only rebinds from memory, which still holds the old objects, so both branches
        ' end with a download: アイテムを追加 downloads after adding, and the other branch downloads
        ' directly.
        If 新規.Length > 0 Then アイテムを追加(新規) Else アイテムをダウンロード()
    End Sub

    ''' <summary>CSV（問題ID,参照元の科目ID,参照元の問題ID、1行目は見出し）で、アイテムの参照元（元アイテム）を設定する</summary>
    Private Sub menu参照元問題IDをインポート_Click(sender As Object, e As EventArgs) Handles menu参照元問題IDをインポート.Click
        Dim f = CSVファイルを選ぶ()
        If f <> "" Then 参照元問題IDをインポート(f)
    End Sub

    Public Sub 参照元問題IDをインポート(ByVal ファイル As String)
        アイテムの列を更新(ファイル, 3, Sub(x, r)
                                 ' An empty source subject is stored as Nothing, and a non-numeric
                                 ' source ID clears it.
                                 x.参照元の科目ID = If(r(1) = "", Nothing, r(1))
                                 x.参照元の問題ID = If(IsNumeric(r(2)), CInt(r(2)), CType(Nothing, Integer?))
                             End Sub)
    End Sub

    ''' <summary>CSV（問題ID,問題制限時間（秒）、1行目は見出し）の問題制限時間をアイテムに送る（数値でなければ制限時間なし）</summary>
    Private Sub menu問題制限時間アップロード_Click(sender As Object, e As EventArgs) Handles menu問題制限時間アップロード.Click
        Dim f = CSVファイルを選ぶ()
        If f <> "" Then 問題制限時間をアップロード(f)
    End Sub

    Public Sub 問題制限時間をアップロード(ByVal ファイル As String)
        アイテムの列を更新(ファイル, 2, Sub(x, r) x.問題制限時間 = If(IsNumeric(r(1)), CInt(r(1)), CType(Nothing, Integer?)))
    End Sub

    ''' <summary>CSVの行（1列目が問題ID）ごとにアイテムバンクのアイテムへ値を設定し、まとめて更新する（アイテムバンクにない問題IDの行は読み飛ばす）</summary>
    Private Sub アイテムの列を更新(ByVal ファイル As String, ByVal 列数 As Integer, ByVal 設定 As Action(Of DalrorioCloudService.アイテム, String()))
        Dim items As New List(Of DalrorioCloudService.アイテム)
        ' Rows with fewer than 列数 fields or a non-numeric first field are skipped, as is the
        ' header line.
        For Each r In CommonCode.CSVToList_エンコード取得(ファイル).Skip(1).Where(Function(c) c.Length >= 列数 AndAlso IsNumeric(c(0)))
            ' The matched item is the object held in m_アイテムバンク, so 設定 changes it in place before
            ' the batch update.
            Dim x = m_アイテムバンク.FirstOrDefault(Function(y) y.問題ID = CInt(r(0)))
            If x Is Nothing Then Continue For
            設定(x, r) : items.Add(x)
        Next
        If items.Count > 0 Then アイテムを更新(items.ToArray)
    End Sub

    ''' <summary>一覧のアイテム（選んだOffice区分のもの）をCSVファイルに出力する</summary>
    Private Sub menuCSVファイルに出力_Click(sender As Object, e As EventArgs) Handles menuCSVファイルに出力.Click
        If m_アイテムバンク Is Nothing Then MsgBox("アイテムバンクを選択してください") : Exit Sub
        Dim f = CommonCode.CSV出力先を取得("アイテム_" & 科目ID)
        If f <> "" Then CommonCode.ExportCSVFromListViewItems(lvアイテム, f)
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        CommonCode.Context表示(contextアイテム, btnツール)
    End Sub
#End Region

#Region "シミュレーション"
    Private Sub btn既定値にする_Click(sender As Object, e As EventArgs) Handles btn既定値にする.Click
        ' An empty dictionary puts every control back to its default, and deleting the file keeps
        ' the next Load from restoring the old values.
        CATSimulationSettings = New Dictionary(Of String, String)
        設定を画面に(CATSimulationSettings)
        If File.Exists(シミュレーション設定ファイル) Then File.Delete(シミュレーション設定ファイル)
    End Sub

    ''' <summary>シミュレーションで使うアイテム：既定（難易度-3～3を0.1刻み、識別力1）、ランダム（難易度は標準正規、識別力0.5～2）、アイテムバンク（選んだ科目のOffice区分の、除外していないもの）</summary>
    Private Function シミュレーションのアイテム(ByVal rnd As Random) As DalrorioCloudService.アイテム()
        Select Case CommonCode.グループボックス選択項目取得(gbアイテムバンク)
            Case "rb既定"
                ' 61 items with difficulties from -3.0 to 3.0: i=0 gives -3, i=30 gives 0, i=60
                ' gives 3. Rounding keeps 0.1 steps from drifting.
                Return Enumerable.Range(0, 61).Select(Function(i) New DalrorioCloudService.アイテム With {.問題ID = i + 1, .Office区分 = "既定", .識別力 = 1, .難易度 = Math.Round(-3 + i * 0.1, 1)}).ToArray
            Case "rb疑似的"
                ' Discrimination is uniform over 0.5 to 2.0. Difficulty is a Box–Muller standard
                ' normal draw, and 1 - NextDouble stays above 0, so Log never sees 0.
                Return Enumerable.Range(0, 61).Select(Function(i) New DalrorioCloudService.アイテム With {.問題ID = i + 1, .Office区分 = "ランダム", .識別力 = 0.5 + rnd.NextDouble * 1.5,
                    .難易度 = Math.Sqrt(-2 * Math.Log(1 - rnd.NextDouble)) * Math.Cos(2 * Math.PI * rnd.NextDouble)}).ToArray
            Case Else
                ' Uses the items shown for the current Office区分, leaving out excluded ones and any
                ' without both parameters.
                Return 表示するアイテム.Where(Function(x) Not If(x.除外, False) AndAlso x.識別力.HasValue AndAlso x.難易度.HasValue).ToArray
        End Select
    End Function

    ''' <summary>シミュレーションの結果（受験者ごと・項目ごと）</summary>
    Public Property シミュレーション結果 As List(Of List(Of CAT詳細ログ))

    ''' <summary>
    ''' 人数分の受験者に、CAT試験と同じ出題（情報量最大）とEAP推定で項目を出題し、反応方法（真の能力による
    ''' ランダム・常に正答・常に誤答・正誤交互・正誤を指定）で答えさせ、終了方法（項目数・収束値、なければ全項目）で終える。
    ''' </summary>
    Private Sub btnシミュレーション実行_Click(sender As Object, e As EventArgs) Handles btnシミュレーション実行.Click
        ' All inputs are checked before anything is generated, so a bad value leaves the earlier
        ' results and saved settings as they were.
        If Not IsNumeric(txt人数.Text) OrElse CInt(txt人数.Text) < 1 Then MsgBox("人数が不適切です") : Exit Sub
        If ck項目数.Checked AndAlso Not IsNumeric(txt項目数.Text) Then MsgBox("項目数が不適切です") : Exit Sub
        If ck収束値.Checked AndAlso Not IsNumeric(txt収束値.Text) Then MsgBox("収束値が不適切です") : Exit Sub
        If ck開始能力値を指定.Checked AndAlso Not IsNumeric(txt開始能力値.Text) Then MsgBox("開始能力値が不適切です") : Exit Sub
        If Not IsNumeric(cmb真の能力.Text) Then MsgBox("真の能力が不適切です") : Exit Sub
        ' The fixed seed makes the random items and random answers the same on every run with the
        ' same settings; one generator feeds both.
        Dim rnd As New Random(0)
        Dim items = シミュレーションのアイテム(rnd)
        If items.Length = 0 Then MsgBox("アイテムがありません") : Exit Sub
        Dim 指定 As String = ""
        If rb正誤を指定.Checked Then
            指定 = InputBox("正誤を 1（正答）と 0（誤答）で指定してください（例：1,1,0）", "正誤を指定").Replace(",", "")
            If 指定 = "" OrElse 指定.Any(Function(c) c <> "0"c AndAlso c <> "1"c) Then Exit Sub
        End If
        ' Settings are saved only once the inputs have passed the checks.
        CATSimulationSettings = 画面の設定()
        CommonCode.DataContractシリアル化(CATSimulationSettings, シミュレーション設定ファイル)

        ib = New ItemBank(items)
        Dim 真の能力 = CDbl(cmb真の能力.Text)
        recordResponseList = New List(Of RecordResponse)
        シミュレーション結果 = New List(Of List(Of CAT詳細ログ))
        For 人 = 1 To CInt(txt人数.Text)
            Dim rr As New RecordResponse
            Dim 記録 As New List(Of CAT詳細ログ)
            ' Starts from the given ability or 0, with a standard error of 1.0.
            Dim θ = If(ck開始能力値を指定.Checked, CDbl(txt開始能力値.Text), 0.0), se = 1.0
            Do
                ' With neither stop rule checked, the loop ends only when cal() returns Nothing.
                ' The convergence rule needs at least one answer first, so the starting 1.0 cannot
                ' end it at once.
                If ck項目数.Checked AndAlso rr.items.Count >= CInt(txt項目数.Text) Then Exit Do
                If ck収束値.Checked AndAlso rr.items.Count > 0 AndAlso se <= CDbl(txt収束値.Text) Then Exit Do
                ' A fresh Adaptive gets the current θ and answers each time, so the next item
                ' follows the latest estimate.
                Dim item = New Adaptive(ib, θ, rr).cal()
                If item Is Nothing Then Exit Do
                Dim n = rr.items.Count
                Dim 正答 As Boolean
                Select Case CommonCode.グループボックス選択項目取得(gb項目への反応方法)
                    Case "rb常に正答" : 正答 = True
                    Case "rb常に誤答" : 正答 = False
                    ' Alternating starts with a correct answer: n=0 correct, n=1 wrong, n=2
                    ' correct.
                    Case "rb正誤交互" : 正答 = (n Mod 2 = 0)
                    ' The pattern repeats: with "110", answers 1 and 2 are correct, 3 is wrong and
                    ' 4 is correct again.
                    Case "rb正誤を指定" : 正答 = 指定(n Mod 指定.Length) = "1"c
                    ' Two-parameter logistic probability of a correct answer; e.g. 識別力 1 and 難易度
                    ' equal to the true ability gives 0.5.
                    Case Else : 正答 = rnd.NextDouble < 1 / (1 + Math.Exp(-item.識別力.Value * (真の能力 - item.難易度.Value)))
                End Select
                ' Information is taken at the θ used to choose the item, before this answer
                ' updates it.
                Dim info = item.GetInfo(θ)
                rr.Add(CStr(item.問題ID), If(正答, 1.0, 0.0))
                ' Re-estimates from all answers so far over the whole bank; r(0) becomes the new θ
                ' and r(1) the new se checked by the stop rule.
                Dim r = CATManager.EAP推定(ib.items, rr, 1.0)
                θ = r(0) : se = r(1)
                記録.Add(New CAT詳細ログ With {.NO = n + 1, .問題ID = item.問題ID, .学習内容 = 問題(item.問題ID)?.学習内容, .Office区分 = item.Office区分, .識別力 = item.識別力.Value, .難易度 = item.難易度.Value,
                    .response = If(正答, 1.0, 0.0), .問題状態 = If(正答, "正解", "不正解"), .theta = θ, .info = info, .収束値 = se})
            Loop
            ' One record per examinee, in the same order as シミュレーション結果.
            recordResponseList.Add(rr)
            シミュレーション結果.Add(記録)
        Next
        シミュレーション結果を表示()
    End Sub

    ''' <summary>受験者を行、項目を列にして、表示内容で選んだ値（能力・情報・反応・問題ID・難易度・識別力・学習内容）を並べる</summary>
    Private Sub シミュレーション結果を表示()
        If シミュレーション結果 Is Nothing Then Exit Sub
        ' Non-numeric 桁数 falls back to 4 decimals.
        Dim 桁 = If(IsNumeric(txt桁数.Text), CInt(txt桁数.Text), 4)
        Dim 値 As Func(Of CAT詳細ログ, Object)
        Select Case CommonCode.グループボックス選択項目取得(gb表示内容)
            Case "rb問題ID" : 値 = Function(d) d.問題ID
            Case "rb難易度" : 値 = Function(d) 小数点以下文字列表現(d.難易度, 桁)
            Case "rb識別力" : 値 = Function(d) 小数点以下文字列表現(d.識別力, 桁)
            Case "rb学習内容" : 値 = Function(d) d.学習内容
            Case "rb反応" : 値 = Function(d) d.response
            Case "rb情報" : 値 = Function(d) 小数点以下文字列表現(d.info, 桁)
            Case Else : 値 = Function(d) 小数点以下文字列表現(d.theta, 桁)
        End Select
        ' There are as many item columns as the longest examinee's run; shorter rows leave the
        ' rest blank.
        Dim 最大 = シミュレーション結果.Max(Function(x) x.Count)
        ListViewに表示(lvシミュレーション, {"受験者"}.Concat(Enumerable.Range(1, 最大).Select(Function(i) CStr(i))).ToArray,
            シミュレーション結果.Select(Function(x, i) New Object() {i + 1}.Concat(x.Select(値)).ToArray))
        ' Correct answers are those with response 1. An examinee with no items shows ability 0 and
        ' se 1, the same fallback used for the total below.
        ListViewに表示(lvシミュレーションサマリ, {"受験者", "項目数", "正答数", "能力", "収束値"},
            シミュレーション結果.Select(Function(x, i) New Object() {i + 1, x.Count, x.Where(Function(d) d.response = 1).Count,
                小数点以下文字列表現(If(x.Count = 0, 0, x.Last.theta), 桁), 小数点以下文字列表現(If(x.Count = 0, 1, x.Last.収束値), 桁)}))
        lblThetaTotal.Text = "能力合計：" & 小数点以下文字列表現(シミュレーション結果.Sum(Function(x) If(x.Count = 0, 0, x.Last.theta)), 桁)
    End Sub

    Private Sub rb表示内容_CheckedChanged(sender As Object, e As EventArgs) Handles rb能力.CheckedChanged, rb情報.CheckedChanged, rb反応.CheckedChanged, rb問題ID.CheckedChanged, rb難易度.CheckedChanged, rb識別力.CheckedChanged, rb学習内容.CheckedChanged
        ' Only the newly checked button redraws; the results are kept, so switching views needs no
        ' rerun.
        If DirectCast(sender, RadioButton).Checked Then シミュレーション結果を表示()
    End Sub

    Private Sub btnCSVファイルに出力_Click(sender As Object, e As EventArgs) Handles btnCSVファイルに出力.Click
        If シミュレーション結果 Is Nothing Then MsgBox("シミュレーションを実行してください") : Exit Sub
        Dim f = CommonCode.CSV出力先を取得("CATシミュレーション")
        ' Exports the per-examinee grid as currently shown, i.e. the values chosen in 表示内容.
        If f <> "" Then CommonCode.ExportCSVFromListViewItems(lvシミュレーション, f)
    End Sub
#End Region
End Class
