''' <summary>
''' Lets the user pick a past CAT log entry as the reference for computer adaptive learning and,
''' depending on the target-correct-probability mode, set a target correct probability before
''' starting. Load shows or hides the staff-only override controls and seeds the shared
''' Dalrorio.CALManager probability fields from the course, the user record or the registry. It then
''' builds the list view columns and fills one row per entry of CALManager.CATログc. Each control
''' event writes its value straight back into CALManager and re-reads 目標正答確率メッセージ for the label. GO
''' or a double-click saves the user's choice, stores the selected log ID and closes the dialog with
''' OK.
''' </summary>
Public Class frm_CAL開始
    ''' <summary>
    ''' Sorter created in lvCATログ_ビルド and reused by ColumnClick, so the column click handler relies
    ''' on Load having built the list first.
    ''' </summary>
    Private lvCATログItemSorter As ListViewItemComparer

    Private Sub frm_CAL開始_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        Dim bsy As psService.CATログ

        DalrorioSettings.AllControls設定(Me, New Control() {}, False)
        ' The override flag is reset so an override left in the shared CALManager is not carried
        ' into this session; selecting "50" can raise SelectedIndexChanged, which stores 50 as the
        ' override value while the flag stays off.
        If Dalrorio.スタッフ専用 OrElse Dalrorio.研究開発_telvibex Then
            Me.ck直前CAT偏差値を指定する.Visible = True
            Me.cmb直前CAT偏差値設定値.Visible = True
            Me.cmb直前CAT偏差値設定値.SelectedItem = "50"
            Me.llblCALログを表示する.Visible = True

            Dalrorio.CALManager.基準CAT偏差値を指定する = False
        Else
            Me.ck直前CAT偏差値を指定する.Visible = False
            Me.cmb直前CAT偏差値設定値.Visible = False
            Me.llblCALログを表示する.Visible = False
        End If

        Me.lblタイトル.Text = "コンピュータ適応型ラーニング（" & Dalrorio.科目マスター.科目名 & "）"
        ' At this point the list view is still empty, so lblCAT情報_バインド returns without changing
        ' the label; the real text is set once a row is selected.
        Me.lblCAT情報_バインド()

        '他のコントロールを先に設定するとこの値を参照するため、止むを得ずINITIALIZE～ここに移設
        bsy = Dalrorio.CALManager.基準CATログ

        ' Each mode decides where the target probability comes from: the environment default
        ' (controls hidden, both overrides cleared), the course (controls locked), the user record
        ' on the service, or the local registry. Any other mode value throws.
        Select Case Dalrorio.CALManager.目標正答確率初期設定区分
            Case 目標正答確率区分.環境設定
                Dalrorio.CALManager.目標正答確率指定有効コース = False
                Dalrorio.CALManager.目標正答確率指定値コース = Nothing

                Dalrorio.CALManager.目標正答確率指定有効利用者 = False
                Dalrorio.CALManager.目標正答確率指定値利用者 = Nothing

                Me.ck目標正答確率を指定する.Visible = False
                Me.TrackBar目標正答確率指定値.Visible = False
                Me.lbl目標正答確率指定値.Visible = False
                Me.lbl正答確率低い.Visible = False
                Me.lbl正答確率高い.Visible = False
                ' Panel1 is shortened because the probability controls above are hidden in this
                ' mode.
                Me.Panel1.Height = 125

            Case 目標正答確率区分.コース
                Dalrorio.CALManager.目標正答確率指定有効コース = True
                Dalrorio.CALManager.目標正答確率指定値コース = Dalrorio.CALManager.目標正答確率結果

                Dalrorio.CALManager.目標正答確率指定有効利用者 = False
                Dalrorio.CALManager.目標正答確率指定値利用者 = Nothing

                Me.ck目標正答確率を指定する.Enabled = False
                Me.TrackBar目標正答確率指定値.Enabled = False
                Me.lbl目標正答確率指定値.Enabled = False
                Me.lbl正答確率低い.Enabled = False
                Me.lbl正答確率高い.Enabled = False
                Me.ck目標正答確率を指定する.Checked = False
                ' The track bar holds a percentage, so a result of 0.65 becomes 65; assigning
                ' Value raises ValueChanged, which writes the value back into 目標正答確率指定値利用者.
                Me.TrackBar目標正答確率指定値.Value = CInt(Dalrorio.CALManager.目標正答確率結果 * 100)
                Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ

            Case 目標正答確率区分.利用者_プレミアムシステム有効
                Dalrorio.CALManager.目標正答確率指定有効コース = False
                Dalrorio.CALManager.目標正答確率指定値コース = Nothing

                ' Empty fields on the user record fall back to False and to the environment's
                ' default probability.
                Dalrorio.CALManager.目標正答確率指定有効利用者 = NothingToAnyValue(Of Boolean)(psApp.利用者.目標正答確率指定有効, False)
                Dalrorio.CALManager.目標正答確率指定値利用者 = NothingToAnyValue(Of Double)(psApp.利用者.目標正答確率指定値, Dalrorio.CALManager.CAT環境設定.目標正答確率.Value)

                ' When this changes the checked state, CheckedChanged also enables or disables the
                ' track bar and its labels.
                Me.ck目標正答確率を指定する.Checked = Dalrorio.CALManager.目標正答確率指定有効利用者.Value
                Me.TrackBar目標正答確率指定値.Value = CInt(Dalrorio.CALManager.目標正答確率結果 * 100)
                Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ

            Case 目標正答確率区分.利用者_プレミアムシステム無効
                Dalrorio.CALManager.目標正答確率指定有効コース = False
                Dalrorio.CALManager.目標正答確率指定値コース = Nothing

                ' The third argument is the fallback passed to GetRegistry; btnGO_Click writes
                ' these same two keys, and the stored text is parsed back here.
                Dalrorio.CALManager.目標正答確率指定有効利用者 = Boolean.Parse(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "目標正答確率指定有効利用者", False))
                Dalrorio.CALManager.目標正答確率指定値利用者 = Double.Parse(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Dalrorio, "目標正答確率指定値利用者", Dalrorio.CALManager.CAT環境設定.目標正答確率))

                Me.ck目標正答確率を指定する.Checked = Dalrorio.CALManager.目標正答確率指定有効利用者.Value
                Me.TrackBar目標正答確率指定値.Value = CInt(Dalrorio.CALManager.目標正答確率結果 * 100)
                Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ

            Case Else
                Throw New Exception("目標正答確率初期設定区分が不適切です")
        End Select

        ' Columns and sorter must exist before binding, because binding adds subitems by column
        ' position and then sorts.
        Me.lvCATログ_ビルド()
        Me.lvCATログ_バインド()

        Return

    End Sub

    Private Sub lblCAT情報_バインド()

        ' Subitem 5 is the 学習する問題数 column built in lvCATログ_ビルド.
        If Me.lvCATログ.SelectedItems.Count = 0 Then Return

        Me.lblCAT情報.Text = _
            "CAT偏差値：" & 小数点以下文字列表現(Dalrorio.CALManager.基準CAT偏差値, 2) & _
            "　実施日：" & DateTime.Parse(Dalrorio.CALManager.基準CATログ.試験開始時間).ToLocalTime.ToShortDateString & _
            "　学習する問題数：" & Me.lvCATログ.SelectedItems(0).SubItems(5).Text

    End Sub

    Private Sub ck目標正答確率を指定する_CheckedChanged(sender As Object, e As EventArgs) Handles ck目標正答確率を指定する.CheckedChanged

        Dalrorio.CALManager.目標正答確率指定有効利用者 = Me.ck目標正答確率を指定する.Checked
        Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ
        Me.TrackBar目標正答確率指定値.Enabled = Me.ck目標正答確率を指定する.Checked
        Me.lbl正答確率低い.Enabled = Me.ck目標正答確率を指定する.Checked
        Me.lbl正答確率高い.Enabled = Me.ck目標正答確率を指定する.Checked

    End Sub

    Private Sub TrackBar目標正答確率指定値_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar目標正答確率指定値.ValueChanged

        ' The value is passed through 数値を刻む with a step of 5; assigning it raises ValueChanged
        ' again only if it differs, so the handler settles once the value is stable. Dividing by
        ' 100 turns 65 into 0.65.
        Me.TrackBar目標正答確率指定値.Value = 数値を刻む(Me.TrackBar目標正答確率指定値.Value, 5)
        Dalrorio.CALManager.目標正答確率指定値利用者 = Me.TrackBar目標正答確率指定値.Value / 100
        Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ

    End Sub

    Private Sub lvCATログ_ビルド()

        ' Default sort is the ID column as integers, descending, so after binding the highest
        ' CATログID is row 0 and gets selected.
        Me.lvCATログItemSorter = New ListViewItemComparer
        Me.lvCATログItemSorter.Column = 0
        Me.lvCATログItemSorter.Mode = ListViewItemComparer.ComparerMode.Integer
        Me.lvCATログItemSorter.Order = SortOrder.Descending

        Const Width As Integer = 60

        ' Each header is paired with the comparer mode for its column; headers are added in the
        ' same order as the subitems in lvCATログ_バインド, and 科目ID has width 0 so it is hidden but
        ' keeps its index.
        Dim disc As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
        disc.Add(New ColumnHeader With {.Text = "CATログID", .Width = 160, .TextAlign = HorizontalAlignment.Center}, ListViewItemComparer.ComparerMode.Integer)
        disc.Add(New ColumnHeader With {.Text = "科目ID", .Width = 0, .TextAlign = HorizontalAlignment.Center}, ListViewItemComparer.ComparerMode.String)
        disc.Add(New ColumnHeader With {.Text = "Office区分", .Width = Width, .TextAlign = HorizontalAlignment.Center}, ListViewItemComparer.ComparerMode.String)
        disc.Add(New ColumnHeader With {.Text = "実施日", .Width = 120, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.DateTime)
        disc.Add(New ColumnHeader With {.Text = "偏差値", .Width = Width, .TextAlign = HorizontalAlignment.Right}, ListViewItemComparer.ComparerMode.Double)
        disc.Add(New ColumnHeader With {.Text = "学習する問題数", .Width = 100, .TextAlign = HorizontalAlignment.Right}, ListViewItemComparer.ComparerMode.Integer)
        disc.Add(New ColumnHeader With {.Text = "A", .Width = 30, .TextAlign = HorizontalAlignment.Right}, ListViewItemComparer.ComparerMode.Integer)
        disc.Add(New ColumnHeader With {.Text = "B", .Width = 30, .TextAlign = HorizontalAlignment.Right}, ListViewItemComparer.ComparerMode.Integer)
        disc.Add(New ColumnHeader With {.Text = "C", .Width = 30, .TextAlign = HorizontalAlignment.Right}, ListViewItemComparer.ComparerMode.Integer)

        ListViewビルドヘルパー(Me.lvCATログ, Me.lvCATログItemSorter, disc)

    End Sub

    Private Sub lvCATログ_バインド()

        Dim index As Integer

        ' The Finally block closes the waiting form even if binding throws.
        Dim WaitingForm As New WaitingForm("CALを設定しています")
        WaitingForm.Show()
        Try
        WaitingForm.Refresh()
        Me.lvCATログ.Items.Clear()

        ' One proficiency bar image is made per row; ImageSize is set to the bar's canvas size
        ' before any image is added.
        Dim 習熟度バー = New 習熟度バー(New Size(100, 10))
        Dim ImageList = New ImageList
        習熟度バー.バーに枠を付ける = True
        Me.lvCATログ.SmallImageList = ImageList
        ImageList.ImageSize = 習熟度バー.キャンバスサイズ
        For Each bsy In Dalrorio.CALManager.CATログc
            Dim lvitem As New ListViewItem(bsy.CATログID)
            lvitem.SubItems.Add(bsy.科目ID)
            lvitem.SubItems.Add(bsy.Office区分)
            lvitem.SubItems.Add(DateTime.Parse(bsy.試験開始時間).ToLocalTime)
            lvitem.SubItems.Add(小数点以下文字列表現(bsy.偏差値, 2))
            Dim A As Integer = 0
            Dim B As Integer = 0
            Dim C2 As Integer = 0
            Dim 問題数 As Integer = 0
            ' Counts the questions whose 目標正答確率偏差値 is at least this log's 偏差値: with a log value of
            ' 52.3 and questions at 50, 55 and 60, two are counted.
            For Each p In Dalrorio.科目.問題ALLc.ToArray.Where(Function(x) x.目標正答確率偏差値 >= bsy.偏差値)
                ' Any 習熟度 other than "A" or "B" is tallied as C2, so A + B + C2 always equals 問題数.
                Select Case p.習熟度
                    Case "A"
                        A += 1
                    Case "B"
                        B += 1
                    Case Else
                        C2 += 1
                End Select
                問題数 += 1
            Next
            lvitem.SubItems.Add(問題数)
            lvitem.SubItems.Add(A)
            lvitem.SubItems.Add(B)
            lvitem.SubItems.Add(C2)
            Me.lvCATログ.Items.Add(lvitem)
            ' A log with no matching questions gets a bar drawn from zero counts.
            If 問題数 = 0 _
                Then ImageList.Images.Add(習熟度バー.Get習熟度バーWithキャンバス(0, 0, 0)) _
                Else ImageList.Images.Add(習熟度バー.Get習熟度バーWithキャンバス(A, B, C2))
            ' Exactly one image is added per item in the same order, so the running index matches
            ' this item's image.
            lvitem.ImageIndex = index
            index += 1
        Next
        ' Selecting row 0 after sorting raises SelectedIndexChanged, which sets 基準CATログID and
        ' fills the info label.
        Me.lvCATログ.Sort()
        Me.lvCATログ.Items.Item(0).Selected = True
        Me.lvCATログ.Select()
        Finally
            WaitingForm.Close()
        End Try

        Return

    End Sub

    Private Sub lvCATログ_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lvCATログ.ColumnClick

        ' Only the column changes; the sort order set in lvCATログ_ビルド is kept.
        Me.lvCATログItemSorter.Column = e.Column
        Me.lvCATログ.Sort()

    End Sub

    Private Sub ck直前CAT偏差値を指定する_CheckedChanged(sender As Object, e As EventArgs) Handles ck直前CAT偏差値を指定する.CheckedChanged

        ' CALManager's reference deviation and message depend on this flag and value, so both
        ' labels are refreshed afterwards.
        If Me.ck直前CAT偏差値を指定する.Checked Then
            Me.cmb直前CAT偏差値設定値.Enabled = True
            Dalrorio.CALManager.基準CAT偏差値を指定する = True
            Dalrorio.CALManager.基準CAT偏差値指定値 = Integer.Parse(Me.cmb直前CAT偏差値設定値.SelectedItem)
        Else
            Me.cmb直前CAT偏差値設定値.Enabled = False
            Dalrorio.CALManager.基準CAT偏差値を指定する = False
        End If

        Me.lblCAT情報_バインド()
        Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ

    End Sub

    Private Sub cmb直前CAT偏差値設定値_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb直前CAT偏差値設定値.SelectedIndexChanged

        ' Also runs when Load selects "50"; the stored value takes effect only while 基準CAT偏差値を指定する
        ' is True.
        Dalrorio.CALManager.基準CAT偏差値指定値 = Integer.Parse(Me.cmb直前CAT偏差値設定値.SelectedItem)
        Me.lblCAT情報_バインド()
        Me.lbl目標正答確率指定値.Text = Dalrorio.CALManager.目標正答確率メッセージ

    End Sub

    Private Sub llblCALログを表示する_Click(sender As Object, e As EventArgs) Handles llblCALログを表示する.Click

        Dim frm = New CALログ表示
        frm.ShowDialog()

    End Sub

    Private Sub lvCATログ_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCATログ.SelectedIndexChanged

        If lvCATログ.SelectedItems.Count = 0 Then Return

        ' The first column of a row holds its CATログID.
        Dalrorio.CALManager.基準CATログID = CInt(lvCATログ.SelectedItems(0).Text)
        Me.lblCAT情報_バインド()

    End Sub

    ''' <summary>
    ''' Handles both the GO button and a double-click on the list, so a row must be selected before
    ''' continuing.
    ''' </summary>
    Private Async Sub btnGO_Click(sender As Object, e As EventArgs) Handles lvCATログ.DoubleClick, btnGO.Click

        If Me.lvCATログ.SelectedItems.Count = 0 Then
            MsgBox("直前CATを指定してください")
            Return
        End If

        ' The user's probability choice is persisted only in the two user modes: to the user
        ' record through UpdateUsersAsync, repeating the call after a ServiceClientRunException,
        ' or to the registry keys read in Load.
        Select Case Dalrorio.CALManager.目標正答確率初期設定区分
            Case 目標正答確率区分.利用者_プレミアムシステム有効
                Dim Sr As New ServiceClientRun
                Do
                    Try
                        psApp.利用者.目標正答確率指定有効 = Dalrorio.CALManager.目標正答確率指定有効利用者
                        psApp.利用者.目標正答確率指定値 = Dalrorio.CALManager.目標正答確率指定値利用者
                        Await Sr.RunSub1Async(AddressOf psApp.Service.UpdateUsersAsync, {psApp.利用者}, _
                            GetResourceString("r161120054759681", "IxleTia.LocalizeResourceString") & "：User")
                        Exit Do
                    Catch e2 As ServiceClientRunException
                        'ドーなってんだこりゃ？？
                    Catch ex As Exception
                        Throw ex
                    End Try
                Loop
                Exit Select
            Case 目標正答確率区分.利用者_プレミアムシステム無効
                Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, _
                    "目標正答確率指定有効利用者", Dalrorio.CALManager.目標正答確率指定有効利用者)
                Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, _
                    "目標正答確率指定値利用者", Dalrorio.CALManager.目標正答確率指定値利用者)
                Exit Select
            Case Else
                'なにもしない
        End Select

        ' Setting DialogResult to OK closes the modal form, so the reference log ID is stored
        ' first for the caller to use.
        Dalrorio.CALManager.基準CATログID = CInt(lvCATログ.SelectedItems(0).Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

End Class
