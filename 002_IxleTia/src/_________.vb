''' <summary>
''' Shows the key/value pairs passed to the constructor as a two-column checkable list and lets the
''' user pick entries, whose values are returned by Getパッケージ一括処理チェック項目 after OK closes the dialog.
''' On load the columns are built, then rows are bound with the checks remembered from the last OK,
''' which are stored as one comma-joined string under a name chosen by the online-shop flag. Named
''' check sets can be saved, reopened and deleted. They live in a dictionary that is loaded lazily
''' from a file, also chosen by that flag, and written back after each change. The same flag also
''' changes the window title.
''' </summary>
Public Class パッケージ一括処理

    ''' <summary>
    ''' Each key fills the first column and each value the second; checks are matched and returned
    ''' by value, not key.
    ''' </summary>
    Private m_kv As KeyValuePair(Of String, String)()
    Private m_オンラインショップ一括処理 As Boolean
    Public Sub New(ByVal _kv As KeyValuePair(Of String, String)(), Optional ByVal _オンラインショップ一括処理 As Boolean = False)

        m_kv = _kv
        m_オンラインショップ一括処理 = _オンラインショップ一括処理

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    ReadOnly Property kv() As KeyValuePair(Of String, String)()
        Get
            Return m_kv
        End Get
    End Property
    Private ReadOnly Property オンラインショップ一括処理() As Boolean
        Get
            Return m_オンラインショップ一括処理
        End Get
    End Property
    Private Sub パッケージ一括処理_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        DalrorioSettings.AllControls設定(Me, New Control() {}, False)
        lvパッケージ一括処理_ビルド()
        ' Columns must exist before binding so that each row's key and value land in the two built
        ' columns.
        lvパッケージ一括処理_バインド(直前のパッケージ一括処理チェック項目)

        If オンラインショップ一括処理 Then
            Me.Text = "オンラインショップ一括処理"
        End If
    End Sub
    Private Sub lvパッケージ一括処理_ビルド()
        lvパッケージ一括処理.Columns.Clear()
        ' The comparer starts on column 0, ascending, comparing as strings.
        lvパッケージ一括処理ItemSorter = New ListViewItemComparer(0, SortOrder.Ascending, ListViewItemComparer.ComparerMode.String)
        Dim cols As New Dictionary(Of ColumnHeader, ListViewItemComparer.ComparerMode)
        cols.Add(New ColumnHeader With {.Text = "パス", .Width = 50, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
        cols.Add(New ColumnHeader With {.Text = "テンプレート", .Width = 300, .TextAlign = HorizontalAlignment.Left}, ListViewItemComparer.ComparerMode.String)
        ListViewビルドヘルパー(lvパッケージ一括処理, lvパッケージ一括処理ItemSorter, cols)
    End Sub

    ''' <summary>
    ''' Clearing first lets a template rebind replace the rows rather than append. Pairs with an
    ''' empty key are skipped. Example: kv {("p1","A"),("p2","B")} with checks {"B"} gives two rows
    ''' with only the second checked.
    ''' </summary>
    Private Sub lvパッケージ一括処理_バインド(ByVal パッケージ一括処理チェック項目 As String())
        lvパッケージ一括処理.Items.Clear()
        For Each kvp As KeyValuePair(Of String, String) In kv
            If kvp.Key <> "" Then
                Dim li As New ListViewItem(kvp.Key)
                li.SubItems.Add(kvp.Value)
                If 0 < パッケージ一括処理チェック項目.Length AndAlso パッケージ一括処理チェック項目.Contains(kvp.Value) Then
                    li.Checked = True
                End If
                lvパッケージ一括処理.Items.Add(li)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads the second column of each checked row in CheckedItems order; yields an empty array
    ''' when nothing is checked.
    ''' </summary>
    Public Function Getパッケージ一括処理チェック項目() As String()
        Dim rtn As New List(Of String)
        For Each li As ListViewItem In lvパッケージ一括処理.CheckedItems
            rtn.Add(li.SubItems(1).Text)
        Next
        Return rtn.ToArray
    End Function
    Private ReadOnly Property 直前のパッケージ一括処理チェック項目_レジストリ名() As String
        Get
            If オンラインショップ一括処理 Then
                Return "直前のパッケージ一括処理チェック項目_onlineshop"
            Else
                Return "直前のパッケージ一括処理チェック項目"
            End If
        End Get
    End Property

    ''' <summary>
    ''' An empty stored string maps to an empty array rather than {""}, so no row gets checked.
    ''' "A,B" maps to {"A","B"}; the setter joins back with commas.
    ''' </summary>
    Private Property 直前のパッケージ一括処理チェック項目() As String()
        Get
            Dim st As String = CStr(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, 直前のパッケージ一括処理チェック項目_レジストリ名, ""))
            If st = "" Then
                Return {}
            Else
                Return st.Split(","c)
            End If
        End Get
        Set(ByVal value As String())
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, 直前のパッケージ一括処理チェック項目_レジストリ名, String.Join(",", value))
        End Set
    End Property

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' OK refuses an empty selection, so the remembered checks are only overwritten with at
        ' least one value.
        If lvパッケージ一括処理.CheckedItems.Count = 0 Then
            MsgBox("パッケージを選択してください")
            Exit Sub
        End If
        直前のパッケージ一括処理チェック項目 = Getパッケージ一括処理チェック項目()
        ' Setting DialogResult on a modal form closes it, leaving the checks readable by the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private lvパッケージ一括処理ItemSorter As ListViewItemComparer
    Private Sub lvパッケージ一括処理_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvパッケージ一括処理.ColumnClick
        ' Only the sort column changes; the comparer keeps its current order and mode.
        lvパッケージ一括処理ItemSorter.Column = e.Column

        lvパッケージ一括処理.Sort()
    End Sub

    Private Sub 選択解除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択解除.Click
        For Each li As ListViewItem In lvパッケージ一括処理.CheckedItems
            li.Checked = False
        Next
    End Sub
    Private Sub btnツール_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnツール.Click
        Context表示(contextツール, btnツール)
    End Sub

    Private Sub menu開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu開く.Click
        Dim selecter As New リストSelecter
        selecter.lblMsg.Text = "テンプレートを選択してください"
        selecter.listリスト.Columns.Add("名前", 300)
        selecter.listリスト.MultiSelect = False
        ' Only template names are listed; their stored value arrays are looked up again after the
        ' choice.
        For Each kvp As KeyValuePair(Of String, String()) In PackageBatchTemplates
            Dim li As New ListViewItem(kvp.Key)
            selecter.listリスト.Items.Add(li)
        Next

        If selecter.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' The chosen template's values replace the current checks; values with no matching row are
        ' ignored.
        lvパッケージ一括処理_バインド(PackageBatchTemplates(selecter.listリスト.SelectedItems(0).Text))
    End Sub

    Private Sub menu名前を付けて保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu名前を付けて保存.Click
        ' InputBox returns an empty string on cancel as well as on blank input, and both abort.
        Dim st As String = InputBox("名前を入力してください")
        If st = "" Then
            Exit Sub
        End If
        ' Existing names are never overwritten; the user must delete first.
        If PackageBatchTemplates.ContainsKey(st) Then
            MsgBox("既にこの名前は登録されています")
        Else
            PackageBatchTemplates.Add(st, Getパッケージ一括処理チェック項目())
            PackageBatchTemplatesを保存()
        End If
    End Sub

    Private Sub menu削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu削除.Click
        Dim selecter As New リストSelecter
        selecter.lblMsg.Text = "テンプレートを選択してください"
        selecter.listリスト.Columns.Add("名前", 300)
        selecter.listリスト.MultiSelect = False
        For Each kvp As KeyValuePair(Of String, String()) In PackageBatchTemplates
            Dim li As New ListViewItem(kvp.Key)
            selecter.listリスト.Items.Add(li)
        Next

        If selecter.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' The file is rewritten right after removal, so the deletion persists even if the dialog
        ' is cancelled.
        PackageBatchTemplates.Remove(selecter.listリスト.SelectedItems(0).Text)
        PackageBatchTemplatesを保存()
    End Sub

    ''' <summary>
    ''' Both files sit in the same References folder; only the file name differs by the flag.
    ''' </summary>
    Private ReadOnly Property PackageBatchTemplatesのパス() As String
        Get
            If オンラインショップ一括処理 Then
                Return Dalrorio.GetPath(DalrorioPath.References, "") & "\" & "PackageBatchTemplates_onlineshop.ini"
            Else
                Return Dalrorio.GetPath(DalrorioPath.References, "") & "\" & "PackageBatchTemplates.ini"
            End If
        End Get
    End Property
    Private m_PackageBatchTemplates As Dictionary(Of String, String())
    ''' <summary>
    ''' Loads at most once per dialog instance; a missing file, a Nothing result or an empty
    ''' dictionary all give a fresh empty dictionary. Later calls return the cached instance, so
    ''' additions and removals are seen immediately.
    ''' </summary>
    Private ReadOnly Property PackageBatchTemplates() As Dictionary(Of String, String())
        Get
            If m_PackageBatchTemplates Is Nothing Then
                Dim path As String = PackageBatchTemplatesのパス()
                If IO.File.Exists(path) Then
                    Dim pbt As Dictionary(Of String, String()) = DataContract非シリアル化(Of Dictionary(Of String, String()))(path)
                    If pbt Is Nothing OrElse pbt.Count = 0 Then
                        m_PackageBatchTemplates = New Dictionary(Of String, String())
                    Else
                        m_PackageBatchTemplates = pbt
                    End If
                Else
                    m_PackageBatchTemplates = New Dictionary(Of String, String())
                End If
            End If
            Return m_PackageBatchTemplates
        End Get
    End Property
    ''' <summary>
    ''' Serializes the backing field directly, so it depends on PackageBatchTemplates having been
    ''' read first, as both callers do before saving.
    ''' </summary>
    Private Sub PackageBatchTemplatesを保存()
        Dim path As String = PackageBatchTemplatesのパス()
        DataContractシリアル化(Of Dictionary(Of String, String()))(m_PackageBatchTemplates, path)
    End Sub

End Class
