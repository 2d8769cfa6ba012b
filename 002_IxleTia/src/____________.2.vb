' Shows every saved setup template file as one row of a sortable list view, with one column per
' template setting, and can export that list as a CSV file. On load, the 31 columns and a column
' comparer are built first, and then the rows are bound. Binding deserializes each file in the
' templates folder into a string dictionary and adds subitems in exactly the column order. Three
' ID settings are shown as display text looked up in combo boxes on the owner form, so this form
' must be opened with a セットアップBuilder as its owner.
Imports System.Collections.Generic
Public Class セットアップテンプレート
    ''' <summary>
    ''' Comparer created once when the columns are built and reused by every column-header click, so
    ''' its state (the chosen column) persists between sorts.
    ''' </summary>
    Dim lvテンプレートItemSorter As ListViewItemComparer

    ''' <summary>
    ''' Columns are built before binding so that each subitem added during binding lands under the
    ''' header of the same index.
    ''' </summary>
    Private Sub セットアップテンプレート_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォーム設定
        Me.Icon = Dalrorio.DalrorioIcon

        'フォーム設定
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)

        'リストビュー作成
        lvテンプレート_ビルド()

        'リストビューバインド
        lvテンプレート_バインド()

    End Sub

    Private Sub lvテンプレート_ビルド()
        ' Shared narrow width for the flag-like columns; columns holding names or IDs are given
        ' explicit wider widths below.
        Dim baseWidth As Integer = 50

        'ヘッダー
        lvテンプレート.Columns.Clear()
        ' Column order here must match the order of the SubItems.Add calls in lvテンプレート_バインド.
        ' Column 0 is the item text (file name), and the remaining 30 columns map one-to-one to
        ' the 30 subitems.
        lvテンプレート.Columns.Add("FileName", 200, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("InstallType", 80, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("Bikou", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("Culture", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("InstallWithProduct", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("InstallWithProductID", 100, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("DeployWithInstallProduct", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("DeployWithInstallProductID", 100, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("AllowMultiDeployment", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("EnablePremiumSystem", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("CanNotInvalidatePremiumSystem", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("RegisterSchoolID", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("SchoolIDToRegister", 100, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("OfflineAct", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("OfficeVersionConstraint", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("NotPSLock", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("StartUpSkillCheck", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("StartUpSkillCheckSubjectID", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("StartUpSkillCheckForUnivcoop", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("ResourceCorrect", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("ResearchAndDevelopment", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("AutoUpdate", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("NotDisplayLicenseActivation", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("NotDisplayLicenseActivationURL", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("SuperAdministrator", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("SuperAdministratorInfo", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("EnableActivatedSubjects", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("ActivatedSubjectsID", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("EnableUserIdentification", baseWidth, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("UserIdentificationType", 100, HorizontalAlignment.Left)
        lvテンプレート.Columns.Add("TemplateUpload", baseWidth, HorizontalAlignment.Left)

        'リストビューアイテムソーター
        lvテンプレートItemSorter = New ListViewItemComparer
        ' Upper bound 30 gives 31 modes, one per column (indices 0 to 30), all left at their
        ' default value. Adding a column means raising this bound too.
        lvテンプレートItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode(30) {}
        lvテンプレート.ListViewItemSorter = lvテンプレートItemSorter
    End Sub

    Private Sub lvテンプレート_バインド()
        '進捗
        Dim wf As WaitingForm = New WaitingForm("読み込んでいます")
        ' Refresh forces the waiting form to paint before the file loop below blocks the UI
        ' thread.
        wf.Show()
        wf.Refresh()


        '親フォーム
        Dim parent As セットアップBuilder = Me.Owner

        'リスト初期化
        lvテンプレート.Items.Clear()

        'アイテム作成
        For Each file As String In System.IO.Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.SetupBuilderTemplates, ""))
            '非シリアル化
            Dim dic As Dictionary(Of String, String) = DataContract非シリアル化(Of Dictionary(Of String, String))(file)

            'アイテムにファイル名を設定
            Dim lvItem As New ListViewItem(System.IO.Path.GetFileName(file))

            '色を使わないようあらかじめフラグをセットする
            lvItem.UseItemStyleForSubItems = False

            'サブアイテム
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "InstallType", "MediaInstall"))
            ' Each call passes a dictionary key and a default string, such as "False" for flag
            ' settings and "" for free text.
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "Bikou", ""))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "Culture", "Default"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "InstallWithProduct", "False"))
            ' The stored ID is shown as the matching display text from the owner's combo box. The
            ' default "-1" is a key GetItemValue skips, so a template without this ID shows an
            ' empty cell.
            lvItem.SubItems.Add(GetItemValue(parent.cmbインストールする製品を指定する, GetItemFromDictionary(dic, "InstallWithProductID", "-1")))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "DeployWithInstallProduct", "False"))
            lvItem.SubItems.Add(GetItemValue(parent.cmb配置する製品を指定する, GetItemFromDictionary(dic, "DeployWithInstallProductID", "-1")))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "AllowMultiDeployment", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "EnablePremiumSystem", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "CanNotInvalidatePremiumSystem", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "RegisterSchoolID", "False"))
            lvItem.SubItems.Add(GetItemValue(parent.cmb登録するスクールID, GetItemFromDictionary(dic, "SchoolIDToRegister", "")))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "OfflineAct", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "OfficeVersionConstraint", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "NotPSLock", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "StartUpSkillCheck", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "StartUpSkillCheckSubjectID", ""))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "StartUpSkillCheckForUnivcoop", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "ResourceCorrect", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "ResearchAndDevelopment", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "AutoUpdate", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "NotDisplayLicenseActivation", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "NotDisplayLicenseActivationURL", ""))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "SuperAdministrator", "False"))
            ' Wrapped in literal double quotes, so abc shows as "abc" and a missing value shows as
            ' two quote characters.
            lvItem.SubItems.Add("""" & GetItemFromDictionary(dic, "SuperAdministratorInfo", "") & """")
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "EnableActivatedSubjects", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "ActivatedSubjectsID", ""))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "EnableUserIdentification", "False"))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "UserIdentificationType", ""))
            lvItem.SubItems.Add(GetItemFromDictionary(dic, "TemplateUpload", ""))

            'Trueすべてを色づけ
            For Each [sub] As ListViewItem.ListViewSubItem In lvItem.SubItems
                ' The per-subitem colors only show because UseItemStyleForSubItems was set to
                ' False above. LCase makes "True" and "TRUE" match as well. The loop also covers
                ' subitem 0, the file name.
                If LCase([sub].Text) = "true" Then [sub].BackColor = Color.Navy : [sub].ForeColor = Color.White
            Next

            'リストに追加
            lvテンプレート.Items.Add(lvItem)
        Next

        '進捗
        wf.Close()
    End Sub

    ''' <summary>
    ''' Scans the combo items, which must be KeyValuePair(Of String, String) or the loop cast fails.
    ''' Keys that are blank or "-1" are never matched. For example, with items ("-1", none) and
    ''' ("5", X), key "5" returns X, while key "-1" or an unknown key returns "".
    ''' </summary>
    Private Function GetItemValue(cmb As ComboBox, key As String) As String
        For Each item As KeyValuePair(Of String, String) In cmb.Items
            If item.Key <> "" AndAlso item.Key <> "-1" Then
                If item.Key = key Then Return item.Value
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Only the column index is handed to the shared comparer; how it orders rows or toggles
    ''' direction is decided inside ListViewItemComparer.
    ''' </summary>
    Private Sub lvテンプレート_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvテンプレート.ColumnClick

        '並び替え
        lvテンプレートItemSorter.Column = e.Column

        '並べ替え実行
        lvテンプレート.Sort()
    End Sub

    Private Sub btnCSV出力_Click(sender As Object, e As EventArgs) Handles btnCSV出力.Click
        ' InputBox returns "" both on Cancel and on empty input, and either case ends the export.
        Dim fileName As String = InputBox("ファイル名を指定してください", , "SetupBuilderTemplates.csv")
        If fileName = "" Then Exit Sub

        Dim cbFolder As New System.Windows.Forms.FolderBrowserDialog
        cbFolder.ShowNewFolderButton = True
        ' Rooting the browser at Desktop lets the user reach any folder from there.
        cbFolder.RootFolder = System.Environment.SpecialFolder.Desktop
        If cbFolder.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        '出力
        ExportCSVFromListViewItems(lvテンプレート, cbFolder.SelectedPath & "\" & fileName, Nothing, Nothing, True, Nothing)

        ' The reported path is built by the same concatenation as the one passed to
        ' ExportCSVFromListViewItems, so it names the file just written.
        MsgBox("出力しました:" & vbCrLf & cbFolder.SelectedPath & "\" & fileName)
    End Sub


End Class
