' Sets up and fills the form's product and course list views and its selection combo boxes from
' Dalrorio's master collections and from schools, and keeps dependent controls in step with their
' check boxes. The _ビルド methods define columns, and the matching _バインド methods add rows whose
' subitems follow that column order. Picking a product in lv製品 rebinds the course list and
' recomputes txtフォルダ名. Changes to the template, the remarks text or the product-choice check boxes
' also recompute it through SetupBuilder.GetPackageName. Each combo binding puts a placeholder
' entry at index 0 and selects it.
Partial Public Class セットアップBuilder
    Inherits System.Windows.Forms.Form

    Private Sub lv製品_ビルド()

        ' Single selection matters because the rest of this class reads only SelectedItems(0).
        lv製品.MultiSelect = False

        lv製品.Columns.Clear()
        lv製品.Columns.Add("製品ID", 50, HorizontalAlignment.Left)
        lv製品.Columns.Add("製品名", 350, HorizontalAlignment.Left)
        lv製品.Columns.Add("製品略称", 100, HorizontalAlignment.Left)
        lv製品.Columns.Add("Filename", 100, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Clears the list, then adds one row per product in master-collection order. The ID is the
    ''' item text, followed by name, short name and Filename, which matches the four columns built
    ''' in lv製品_ビルド.
    ''' </summary>
    Private Sub lv製品_バインド()

        lv製品.Items.Clear()

        For Each i As 製品マスター In Dalrorio.製品マスターc
            Dim item As New ListViewItem(CStr(i.製品ID))

            ' With this set, subitems take the row's font and colours instead of styling
            ' themselves.
            item.UseItemStyleForSubItems = True

            Dim subitem As New ListViewItem.ListViewSubItem(item, i.製品名)
            item.SubItems.Add(subitem)

            subitem = New ListViewItem.ListViewSubItem(item, i.製品略称)
            item.SubItems.Add(subitem)

            subitem = New ListViewItem.ListViewSubItem(item, i.Filename)
            item.SubItems.Add(subitem)

            lv製品.Items.Add(item)

        Next i

    End Sub

    Private Sub lv科目_ビルド()

        lv科目.MultiSelect = False

        lv科目.Columns.Clear()
        lv科目.Columns.Add("科目ID", 50, HorizontalAlignment.Left)
        lv科目.Columns.Add("科目名", 350, HorizontalAlignment.Left)

    End Sub

    ''' <summary>
    ''' Clearing first means the course list is left empty whenever no product is selected.
    ''' </summary>
    Private Sub lv科目_バインド()

        lv科目.Items.Clear()

        If lv製品.SelectedItems.Count = 0 Then

            Return

        End If

        ' The product ID is read back from the first column's text, so the row text must stay a
        ' parseable integer.
        With Dalrorio.製品マスターc.FindBy製品ID(CInt(lv製品.SelectedItems(0).Text))

            ' The course list is a comma-separated string of course IDs. Empty elements are
            ' dropped, so an empty string yields no courses.
            For Each i As String In .科目文字列.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)

                ' Each ID is looked up in the course master, and the rows keep the order the IDs
                ' have in the string.
                With Dalrorio.科目マスターc.FindBy科目ID(i)

                    Dim item As New ListViewItem(.科目ID)
                    item.SubItems.Add(.科目名)
                    lv科目.Items.Add(item)

                End With

            Next i

        End With

    End Sub

    ''' <summary>
    ''' The placeholder's key is CStr(-1), which is "-1". It is numeric, so code that converts
    ''' SelectedValue with CInt can still parse it.
    ''' </summary>
    Private Sub cmb配置する製品を指定する_バインド()

        cmb配置する製品を指定する.Items.Clear()

        Dim datsource = New List(Of KeyValuePair(Of String, String))

        datsource.Add(New KeyValuePair(Of String, String)(CStr(-1), "== 製品を選択してください =="))

        For Each i As 製品マスター In Dalrorio.製品マスターc

            ' The display text joins ID and name with a full-width colon. For example, product 12
            ' named 会計 shows as "12：会計" with key "12".
            datsource.Add(New KeyValuePair(Of String, String)(CStr(i.製品ID), i.製品ID & "：" & i.製品名))

        Next

        cmb配置する製品を指定する.DataSource = datsource
        cmb配置する製品を指定する.DisplayMember = "Value"
        cmb配置する製品を指定する.ValueMember = "Key"
        ' Setting index 0 after binding selects the placeholder, so no product is chosen until the
        ' user picks one.
        cmb配置する製品を指定する.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Same structure as the deploy combo. This combo's value is the one txtフォルダ名_バインド reads.
    ''' </summary>
    Private Sub cmbインストールする製品を指定する_バインド()

        cmbインストールする製品を指定する.Items.Clear()

        Dim datsource = New List(Of KeyValuePair(Of String, String))

        datsource.Add(New KeyValuePair(Of String, String)(CStr(-1), "== 製品を選択してください =="))

        For Each i As 製品マスター In Dalrorio.製品マスターc

            datsource.Add(New KeyValuePair(Of String, String)(CStr(i.製品ID), i.製品ID & "：" & i.製品名))

        Next

        cmbインストールする製品を指定する.DataSource = datsource
        cmbインストールする製品を指定する.DisplayMember = "Value"
        cmbインストールする製品を指定する.ValueMember = "Key"
        cmbインストールする製品を指定する.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' School placeholders use an empty-string key. Each entry in schools is iterated as Object, so
    ''' スクールID and スクール名 are resolved late-bound at run time.
    ''' </summary>
    Private Sub cmb登録するスクールID_バインド()

        cmb登録するスクールID.Items.Clear()

        Dim datsource = New List(Of KeyValuePair(Of String, String))

        datsource.Add(New KeyValuePair(Of String, String)("", "== スクールを選択してください =="))

        For Each i As Object In schools

            datsource.Add(New KeyValuePair(Of String, String)(CStr(i.スクールID), CStr(i.スクールID & "：" & i.スクール名)))

        Next

        cmb登録するスクールID.DataSource = datsource
        cmb登録するスクールID.DisplayMember = "Value"
        cmb登録するスクールID.ValueMember = "Key"
        cmb登録するスクールID.SelectedIndex = 0

    End Sub

    Private Sub cmb利用者自動登録スクールID_バインド()

        cmb利用者自動登録スクールID.Items.Clear()

        Dim datsource = New List(Of KeyValuePair(Of String, String))

        datsource.Add(New KeyValuePair(Of String, String)("", "== スクールを選択してください =="))

        For Each i As Object In schools

            datsource.Add(New KeyValuePair(Of String, String)(CStr(i.スクールID), CStr(i.スクールID & "：" & i.スクール名)))

        Next

        cmb利用者自動登録スクールID.DataSource = datsource
        cmb利用者自動登録スクールID.DisplayMember = "Value"
        cmb利用者自動登録スクールID.ValueMember = "Key"
        cmb利用者自動登録スクールID.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Only courses whose 試験 flag is true are offered, after an empty-key placeholder.
    ''' </summary>
    Private Sub cmbスタートアップスキルチェック科目_バインド()

        Dim datsource = New List(Of KeyValuePair(Of String, String))

        datsource.Add(New KeyValuePair(Of String, String)("", "== 科目を選択してください =="))

        For Each i As 科目マスター In Dalrorio.科目マスターc

            If i.試験 Then

                datsource.Add(New KeyValuePair(Of String, String)(i.科目ID, i.科目ID & "：" & i.科目名))

            End If

        Next

        Me.cmbスタートアップスキルチェック科目.DataSource = datsource
        Me.cmbスタートアップスキルチェック科目.ValueMember = "Key"
        Me.cmbスタートアップスキルチェック科目.DisplayMember = "Value"
        Me.cmbスタートアップスキルチェック科目.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' A fixed list with one selectable entry after the placeholder.
    ''' </summary>
    Private Sub cmb利用者識別区分_バインド()

        Dim datsource = New List(Of KeyValuePair(Of String, String))

        datsource.Add(New KeyValuePair(Of String, String)("", "== 選択してください =="))
        datsource.Add(New KeyValuePair(Of String, String)("Univcoop", "Univcoop"))

        Me.cmb利用者識別区分.DataSource = datsource
        Me.cmb利用者識別区分.ValueMember = "Key"
        Me.cmb利用者識別区分.DisplayMember = "Value"
        Me.cmb利用者識別区分.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Picks the product source by mode. Deployment passes empty strings for product ID and
    ''' Filename. Otherwise the install combo is used when its check box is on, and the list-view
    ''' selection is used when it is off. With no usable product the name is cleared.
    ''' </summary>
    Private Sub txtフォルダ名_バインド()

        Dim installtype = GetInstallType()

        If installtype = IxleTia.InstallType.Deployment Then

            ' The template value is read late-bound from SelectedItem.value and converted to
            ' String.
            Me.txtフォルダ名.Text = SetupBuilder.GetPackageName(installtype, Dalrorio.ProgramVersion, "", "", Me.txt備考.Text, CStr(Me.cmbテンプレート.SelectedItem.value))

        Else

            If Me.ckインストールする製品を指定する.Checked Then

                ' The product lookup runs before the index check, using the placeholder key -1
                ' when index 0 is selected.
                With Dalrorio.製品マスターc.FindBy製品ID(CInt(Me.cmbインストールする製品を指定する.SelectedValue))

                    ' The placeholder entry yields an empty folder name rather than a package
                    ' name.
                    If Me.cmbインストールする製品を指定する.SelectedIndex = 0 Then

                        Me.txtフォルダ名.Text = ""

                    Else

                        Me.txtフォルダ名.Text = SetupBuilder.GetPackageName(installtype, Dalrorio.ProgramVersion, CStr(.製品ID), .Filename, Me.txt備考.Text, CStr(Me.cmbテンプレート.SelectedItem.value))

                    End If

                End With

            Else

                ' With nothing selected in the list, the folder name is blanked.
                If Me.lv製品.SelectedItems.Count <> 0 Then

                    With Dalrorio.製品マスターc.FindBy製品ID(CInt(Me.lv製品.SelectedItems(0).Text))

                        Me.txtフォルダ名.Text = SetupBuilder.GetPackageName(installtype, Dalrorio.ProgramVersion, CStr(.製品ID), .Filename, Me.txt備考.Text, CStr(Me.cmbテンプレート.SelectedItem.value))

                    End With

                Else

                    Me.txtフォルダ名.Text = ""

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' The template is applied first, so the folder name is built from the state after the template
    ''' takes effect.
    ''' </summary>
    Private Sub cmbテンプレート_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbテンプレート.SelectedIndexChanged

        テンプレート適用()
        txtフォルダ名_バインド()

    End Sub

    Private Sub ckプレミアムシステム有効_CheckedChanged(sender As Object, e As EventArgs) Handles ckプレミアムシステム有効.CheckedChanged

        ckプレミアムシステムの無効化を禁ずる.Enabled = ckプレミアムシステム有効.Checked
        ckスクールIDを登録する.Enabled = ckプレミアムシステム有効.Checked

        ' Turning the premium option off also unchecks its dependent boxes, so they cannot stay
        ' checked while disabled.
        If Not Me.ckプレミアムシステム有効.Checked Then

            Me.ckプレミアムシステムの無効化を禁ずる.Checked = False
            Me.ckスクールIDを登録する.Checked = False

        End If

    End Sub

    Private Sub ckスタートアップスキルチェック有効_CheckedChanged(sender As Object, e As EventArgs) Handles ckスタートアップスキルチェック有効.CheckedChanged

        Me.cmbスタートアップスキルチェック科目.Enabled = Me.ckスタートアップスキルチェック有効.Checked
        Me.ckスタートアップスキルチェック大学生協専用.Enabled = Me.ckスタートアップスキルチェック有効.Checked

    End Sub

    Private Sub ck認証済科目有効_CheckedChanged(sender As Object, e As EventArgs) Handles ck認証済科目有効.CheckedChanged

        Me.txt認証済科目.Enabled = Me.ck認証済科目有効.Checked

    End Sub

    Private Sub ck利用者識別有効_CheckedChanged(sender As Object, e As EventArgs) Handles ck利用者識別有効.CheckedChanged

        Me.cmb利用者識別区分.Enabled = Me.ck利用者識別有効.Checked

    End Sub

    Private Sub ckスクールIDを登録する_CheckedChanged(sender As Object, e As EventArgs) Handles ckスクールIDを登録する.CheckedChanged

        Me.cmb登録するスクールID.Enabled = Me.ckスクールIDを登録する.Checked

    End Sub

    Private Sub ck利用者自動登録有効_CheckedChanged(sender As Object, e As EventArgs) Handles ck利用者自動登録有効.CheckedChanged

        Me.cmb利用者自動登録スクールID.Enabled = Me.ck利用者自動登録有効.Checked

    End Sub

    Private Sub ck仮想デスクトップ有効_CheckedChanged(sender As Object, e As EventArgs) Handles ck仮想デスクトップ有効.CheckedChanged

        ckスクールIDを個別に登録する.Enabled = ck仮想デスクトップ有効.Checked

    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when the selection is removed. In that case both the course
    ''' list and the folder name end up empty.
    ''' </summary>
    Private Sub lv製品_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv製品.SelectedIndexChanged

        lv科目_バインド()
        txtフォルダ名_バインド()

    End Sub

    Private Sub txt備考_TextChanged(sender As Object, e As EventArgs) Handles txt備考.TextChanged

        txtフォルダ名_バインド()

    End Sub

    Private Sub ck配置する製品を指定する_CheckedChanged(sender As Object, e As EventArgs) Handles ck配置する製品を指定する.CheckedChanged

        Me.cmb配置する製品を指定する.Enabled = Me.ck配置する製品を指定する.Checked
        ' The folder name is recomputed whenever this check box toggles.
        txtフォルダ名_バインド()

    End Sub

    Private Sub ckインストールする製品を指定する_CheckedChanged(sender As Object, e As EventArgs) Handles ckインストールする製品を指定する.CheckedChanged

        Me.cmbインストールする製品を指定する.Enabled = Me.ckインストールする製品を指定する.Checked
        ' Enabling the install combo disables both list views, so only one product source can be
        ' edited at a time. This matches the branch in txtフォルダ名_バインド.
        Me.lv製品.Enabled = Not Me.ckインストールする製品を指定する.Checked
        Me.lv科目.Enabled = Not Me.ckインストールする製品を指定する.Checked

        txtフォルダ名_バインド()

    End Sub

    Private Sub ckスーパー管理者有効_CheckedChanged(sender As Object, e As EventArgs) Handles ckスーパー管理者有効.CheckedChanged

        ' The super-administrator details box is editable only while its check box is on.
        txtスーパー管理者情報.Enabled = ckスーパー管理者有効.Checked

    End Sub

End Class
