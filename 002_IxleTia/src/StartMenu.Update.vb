''' <summary>
''' The start menu's update part: the update, the staff menus that install and uninstall subjects
''' (DorteRio writes Subjects.ini; ValraDex brings the subjects' data through the update), change the
''' version, and the upload of the program to the cloud.
''' </summary>
Partial Public Class frm_スタートメニュー

    ''' <summary>The update of this PC (the program only under Deployment, as at the start); ValraDex takes over and starts the program again.</summary>
    Private Async Sub menuアップデート_Click(sender As Object, e As EventArgs) Handles menuアップデート.Click
        Await DalrorioCloud.アップデートを実行(Dalrorio.Deployment, True)
    End Sub

    ''' <summary>Subjects.ini changed: the installed subjects and the list are read again.</summary>
    Private Sub インストール科目を再表示()
        Dalrorio.科目c.バインド()
        リスト再描画()
    End Sub

    ''' <summary>"Install &lt;IDs&gt; &lt;Version&gt; False &lt;today&gt; &lt;IsCloud&gt;" (no time limit) for the selected subjects.</summary>
    Private Function 選択した科目をインストール(ByVal クラウド As Boolean) As Boolean
        Dim ids = 選択した科目ID()
        If ids.Length = 0 Then
            MsgBox("インストールする科目を選択してください")
            Return False
        End If
        Dalrorio.AdminActionManager.AdminAction実行("Install " & String.Join(",", ids) & " " & Dalrorio.Version & " False " & Format(Today, "yyyy/MM/dd") & " " & クラウド)
        インストール科目を再表示()
        Return True
    End Function

    ''' <summary>Installs the selected subjects, then their data comes with the update (ValraDex).</summary>
    Private Async Sub menuインストールする_Click(sender As Object, e As EventArgs) Handles menuインストールする.Click
        If Not 選択した科目をインストール(False) Then Exit Sub
        Await DalrorioCloud.アップデートを実行(False, True)
    End Sub

    ''' <summary>Cloud content: subjects installed as cloud subjects, whose data the program takes from the cloud service.</summary>
    Private Sub menuコンテンツをインストール_Click(sender As Object, e As EventArgs) Handles menuコンテンツをインストール.Click
        選択した科目をインストール(True)
    End Sub

    Private Sub menuアンインストールする_Click(sender As Object, e As EventArgs) Handles menuアンインストールする.Click
        Dim ids = 選択した科目ID()
        If ids.Length = 0 Then
            MsgBox("アンインストールする科目を選択してください")
            Exit Sub
        End If
        Dalrorio.AdminActionManager.AdminAction実行("Uninstall " & String.Join(",", ids))
        インストール科目を再表示()
    End Sub

    Private Sub menuコンテンツをアンインストール_Click(sender As Object, e As EventArgs) Handles menuコンテンツをアンインストール.Click
        Dim ids = 選択した科目ID().Where(Function(x) Dalrorio.科目c.FindBy科目ID(x) IsNot Nothing AndAlso Dalrorio.科目c.FindBy科目ID(x).クラウド).ToArray
        If ids.Length = 0 Then
            MsgBox("アンインストールするクラウド科目を選択してください")
            Exit Sub
        End If
        Dalrorio.AdminActionManager.AdminAction実行("Uninstall " & String.Join(",", ids))
        インストール科目を再表示()
    End Sub

    Private Sub menuアンインストールする_すべて_Click(sender As Object, e As EventArgs) Handles menuアンインストールする_すべて.Click
        If MsgBox("すべての科目をアンインストールしますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dalrorio.AdminActionManager.AdminAction実行("UninstallAll")
        インストール科目を再表示()
    End Sub

    ''' <summary>The version every installed subject carries (and HKLM ExecuteVersion); the old menu does it through Install Update.</summary>
    Private Sub menuバージョン変更_Click(sender As Object, e As EventArgs) Handles menuバージョン変更.Click, menuバージョン変更_old.Click
        Dim version = InputBox("バージョン", "バージョン変更", Dalrorio.Version)
        If version = "" Then Exit Sub
        If sender Is menuバージョン変更_old Then
            Dalrorio.AdminActionManager.AdminAction実行("Install Update " & version & " False " & Format(Today, "yyyy/MM/dd") & " False")
        Else
            Dalrorio.AdminActionManager.AdminAction実行("ChangeVersion " & version)
        End If
        インストール科目を再表示()
    End Sub

    ''' <summary>
    ''' The reverse of the update of the program: the chosen program files go up to the programfiles
    ''' container (a language's &lt;lang&gt;\Dalrorio.resources.dll as Dalrorio.resources.&lt;lang&gt;.dll,
    ''' as ValraDex lays it out again), each registered as an update of the program data.
    ''' </summary>
    Private Async Sub menuプログラムをアップロード_Click(sender As Object, e As EventArgs) Handles menuプログラムをアップロード.Click
        Dim ダイアログ As New リストSelecter
        ダイアログ.Text = "プログラムをアップロード"
        ダイアログ.listリスト.MultiSelect = True
        ダイアログ.lblMsg.Text = "アップロードするファイルを選択してください（複数選択可）"
        ダイアログ.listリスト.Columns.Add("ファイル名", 0)
        ダイアログ.listリスト.Columns.Add("ブロブ名", 300)
        For Each ファイル In IO.Directory.GetFiles(Application.StartupPath).Where(Function(x) x.EndsWith(".exe") OrElse x.EndsWith(".dll") OrElse x.EndsWith(".exe.config") OrElse x.EndsWith(".xml"))
            ダイアログ.listリスト.Items.Add(New ListViewItem({ファイル, IO.Path.GetFileName(ファイル)}))
        Next
        For Each ファイル In IO.Directory.GetFiles(Application.StartupPath, "Dalrorio.resources.dll", IO.SearchOption.AllDirectories)
            Dim lang = IO.Path.GetFileName(IO.Path.GetDirectoryName(ファイル))
            ダイアログ.listリスト.Items.Add(New ListViewItem({ファイル, "Dalrorio.resources." & lang & ".dll"}))
        Next
        ダイアログ.すべて選択()
        If ダイアログ.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim psアップデート情報入力 As New psアップデート情報入力
        If psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim wait As New WaitingForm
        wait.Show()
        Dim updates As New List(Of DalrorioCloudService.アップデート)
        For Each item As ListViewItem In ダイアログ.listリスト.SelectedItems
            wait.msg.Text = "programfilesをアップロードしています：" & item.SubItems(1).Text
            wait.Refresh()
            DalrorioCloud.UploadFileToBlob(DalrorioCloudContainerType.programfiles, item.SubItems(1).Text, item.Text)
            updates.Add(psアップデート情報入力.Getアップデート(DalrorioCloudService.UpdateType.ProgramData, "", DalrorioCloud.GetContainerName(DalrorioCloudContainerType.programfiles), item.SubItems(1).Text))
        Next
        wait.Close()
        Await DalrorioCloud.アップデート情報を登録(updates.ToArray)
    End Sub

End Class
