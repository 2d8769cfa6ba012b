''' <summary>
''' A window that downloads login log records from the psApp service and lists them in a sortable
''' ListView, where the user can delete selected or all records. The constructor's school ID array
''' picks the query: Nothing asks for the latest logs of all schools, otherwise only the logs of its
''' first ID are requested. ダウンロード fills m_Logs, which the binding routine turns into rows. Deletion
''' sends the hidden RowKey column back to the service and then downloads again. The columns and the
''' sorter must be built before any rows are bound.
''' </summary>
Public Class psログインログ

    Private m_Logs() As psService.LoginLogData
    Private lvログインログItemSorter As ListViewItemComparer
    Private m_スクールID() As String

    ''' <summary>
    ''' Private, so outside code must go through the overload that takes school IDs.
    ''' </summary>
    Private Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
    End Sub

    Public Sub New(ByVal スクールID() As String)

        ' Nothing is allowed here and selects the all-schools query in ダウンロード.
        m_スクールID = スクールID

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub psStスクール_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        Call DalrorioSettings.AllControls設定(Me, Nothing, False)

        ' Must run before ダウンロード, because ColumnClick relies on the sorter and each row's subitems
        ' must line up with these columns.
        lvログインログ_ビルド()
        ダウンロード()

    End Sub

    Private Sub lvログインログ_ビルド()
        lvログインログ.Columns.Clear()
        ' The first sort is column 2 (LoginTime), descending and compared as dates, so the newest
        ' logins come first.
        lvログインログItemSorter = New ListViewItemComparer(2,
                                                          SortOrder.Descending,
                                                          ListViewItemComparer.ComparerMode.DateTime)
        ' One mode for each of the 13 columns added below, in the same order; only index 2 is
        ' compared as a date.
        lvログインログItemSorter.ColumnModes = {ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.DateTime, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String, ListViewItemComparer.ComparerMode.String}
        lvログインログ.ListViewItemSorter = lvログインログItemSorter

        ' A width of 0 hides PartitionKey and RowKey, but RowKey is still read from SubItems(1)
        ' when deleting.
        Call lvログインログ.Columns.Add("PartitionKey", 0, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("RowKey", 0, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("LoginTime", 120, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("SchoolID", 60, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("SchoolName", 150, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("LoginID", 60, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("LoginName", 100, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("LoginType", 100, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("AdministratorType", 100, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("CurrentVersion", 100, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("ProgramVersion", 100, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("EndpointAddress", 100, HorizontalAlignment.Left)
        Call lvログインログ.Columns.Add("EndpointBinding", 100, HorizontalAlignment.Left)
    End Sub

    Private Sub lvログインログ_データバインド()

        ' Clearing first means a second download replaces the rows instead of adding to them.
        lvログインログ.Items.Clear()

        Dim w As New WaitingForm
        lvログインログ.BeginUpdate()

        For i = 0 To m_Logs.Length - 1

            ' Shows progress such as "3/120". Show and Refresh run on every pass because the loop
            ' holds the UI thread and the form would not repaint otherwise.
            w.msg.Text = i + 1 & "/" & m_Logs.Length & " のログインログを処理しています"
            w.Show()
            w.Refresh()

            Dim l = m_Logs(i)
            Dim item As New ListViewItem(l.PartitionKey)
            item.UseItemStyleForSubItems = True
            Dim subItem As New ListViewItem.ListViewSubItem(item, l.RowKey)
            item.SubItems.Add(subItem)
            ' The UTC-based LoginTime is shown in local time.
            subItem = New ListViewItem.ListViewSubItem(item, l.LoginTime.ToLocalTime)
            item.SubItems.Add(subItem)
            subItem = New ListViewItem.ListViewSubItem(item, l.SchoolID)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.SchoolName)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.LoginID)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.LoginName)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.LoginType)
            item.SubItems.Add(subItem)


            subItem = New ListViewItem.ListViewSubItem(item, l.AdministratorType)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.CurrentVersion)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.ProgramVersion)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.EndpointAddress)
            item.SubItems.Add(subItem)

            subItem = New ListViewItem.ListViewSubItem(item, l.EndpointBinding)
            item.SubItems.Add(subItem)

            lvログインログ.Items.Insert(i, item)
        Next

        lvログインログ.EndUpdate()
        w.Close()

    End Sub

    Private Sub lvログインログ_ColumnClick(ByVal sender As Object,
                                      ByVal e As ColumnClickEventArgs) Handles lvログインログ.ColumnClick
        ' Only the column changes here; any change of direction is left to ListViewItemComparer.
        lvログインログItemSorter.Column = e.Column

        ' Perform the sort with these new sort options.
        lvログインログ.Sort()
    End Sub

    Private Sub btn閉じる_Click_1(sender As System.Object, e As System.EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    ''' <summary>The selected logs, by RowKey (as psエラーログ deletes its logs); the list is read again.</summary>
    Private Sub menu削除_Click(sender As System.Object, e As System.EventArgs) Handles menu削除.Click
        If lvログインログ.SelectedItems.Count = 0 Then
            MsgBox("削除するログインログを選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        ログインログ削除(lvログインログ.SelectedItems.Cast(Of ListViewItem))
    End Sub

    ''' <summary>Every log of the list as last loaded.</summary>
    Private Sub menuすべて削除_Click(sender As System.Object, e As System.EventArgs) Handles menuすべて削除.Click
        If lvログインログ.Items.Count = 0 Then
            MsgBox("削除するログインログがありません", MsgBoxStyle.Information)
            Exit Sub
        End If
        ログインログ削除(lvログインログ.Items.Cast(Of ListViewItem))
    End Sub

    ''' <summary>DeleteLoginLogs in units of 50 keys, then the download again.</summary>
    Private Sub ログインログ削除(ByVal items As IEnumerable(Of ListViewItem))
        ' Takes the RowKey text of each item and splits the keys into units of 50, so 120 keys
        ' give units of 50, 50 and 20.
        Dim U As New ServiceClientRunUnits(Of String)(items.Select(Function(x) x.SubItems(1).Text).ToArray, 50)
        For I = 0 To U.Units.Length - 1
            ' A ServiceClientRunException repeats the same unit until RunUnits returns normally.
            ' Any other exception leaves the loop and skips the reload.
            Do : Try
                    U.RunUnits(AddressOf psApp.Service.DeleteLoginLogs, I, "ログインログを削除しています")
                    Exit Do
                Catch ex As ServiceClientRunException
                End Try : Loop
        Next
        ダウンロード()
    End Sub

    Private Sub btnダウンロード_Click(sender As System.Object, e As System.EventArgs)
        ダウンロード()

    End Sub

    ''' <summary>
    ''' Async Sub, so Load and the delete routine go on without waiting for it to finish.
    ''' </summary>
    Private Async Sub ダウンロード()
        Me.lblダウンロード件数.Text = "ダウンロード件数："
        Dim w As New WaitingForm
        ' Making this form the owner keeps the waiting form in front of the log window.
        w.Owner = Me
        w.msg.Text = "ログインログをダウンロードしています"

        w.Show()
        w.Refresh()

        ' Nothing means no school was given, so the service returns the latest logs across
        ' schools.
        If m_スクールID Is Nothing Then
            Dim sc As New ServiceClientRun
            Try
                Me.m_Logs = Await sc.RunFuncAsync(Of psService.LoginLogData())(AddressOf psApp.Service.GetLatestLoginLogsAsync, "")
            Catch ex1 As ServiceClientRunException
                'なにもしない
            Catch ex2 As Exception
                Throw ex2
            End Try
        Else
            Dim sc As New ServiceClientRun
            Try
                ' Only element 0 of the school ID array is sent; any further IDs are ignored.
                Me.m_Logs = Await sc.RunFunc1Async(Of String, psService.LoginLogData())(AddressOf psApp.Service.GetLoginLogsBySchoolIDAsync, m_スクールID(0), "")
            Catch ex1 As ServiceClientRunException
                'なにもしない
            Catch ex2 As Exception
                Throw ex2
            End Try
        End If

        w.Close()

        ' When the service call fails, m_Logs keeps its earlier value. On the first load that is
        ' Nothing, so the list stays empty and the label shows no count. On a later reload the old
        ' logs are bound again.
        If Me.m_Logs Is Nothing Then
            Exit Sub
        End If

        Call lvログインログ_データバインド()
        ' The count is the number of records downloaded, which is also the number of rows just
        ' bound.
        Me.lblダウンロード件数.Text = "ダウンロード件数：" & Me.m_Logs.Length

    End Sub
End Class
