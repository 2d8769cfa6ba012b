''' <summary>
''' Backs up chosen subfolders and files of the development folder to a OneDrive target folder. Load
''' fills two list views with the folder's top-level subfolders and files, and restores the shutdown
''' checkbox from the registry. The OK handler gets the target through 保存先を指定する. That function
''' checks candidates with 保存先が不適切 and saves the accepted path back to the registry. Checked folders
''' are zipped locally and then copied into a FullBsckup subfolder, except SubjectData, whose chosen
''' files are copied one by one; checked files are copied unchanged. A waiting form shows progress
''' and is closed by a Finally block.
''' </summary>
Public Class FullBakup

    Private Sub FullBakup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ck終了.Checked = CBool(GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioFullBackupShutdown", False))
        lvフォルダ_バインド()
        lvファイル_バインド()
    End Sub

    Private Sub lvフォルダ_バインド()

        ' Only immediate subfolders are listed, and by name alone; btnOK_Click rebuilds each full
        ' path by joining the name to the development folder.
        For Each path As String In IO.Directory.GetDirectories(GetPath(DalrorioPath.DevelopmentFolder, ""))
            Dim item As New ListViewItem(IO.Path.GetFileName(path))
            lvフォルダ.Items.Add(item)
        Next

    End Sub

    Private Sub lvファイル_バインド()

        ' Only top-level files of the development folder are listed; files inside subfolders
        ' belong to the folder list.
        For Each path As String In IO.Directory.GetFiles(GetPath(DalrorioPath.DevelopmentFolder, ""))
            Dim item As New ListViewItem(IO.Path.GetFileName(path))
            lvファイル.Items.Add(item)
        Next

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' The checkbox state is saved before the confirmation, so it persists even if the user
        ' cancels below.
        SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioFullBackupShutdown", ck終了.Checked)

        If ck終了.Checked = True Then
            If MsgBox("シャットダウンする場合は、ナレロー以外のアプリ（VisualStudioなど）をすべて閉じてください。" & vbNewLine & "シャットダウンしてよろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
                Return
            End If
        End If

        Dim win As New WaitingForm
        win.DalrorioSettings無効 = True
        win.Show()
        ' Refresh paints the form at once, because the file work below runs on the UI thread and
        ' would otherwise leave it blank.
        win.Refresh()
        Try

        Dim targetOneDrivePath As String = 保存先を指定する()
        ' An empty result means the user cancelled or chose an invalid folder, so the backup stops
        ' before anything is written.
        If targetOneDrivePath = "" Then
            win.Close()
            Return
        End If
        Dim targetFullBackupPath As String = targetOneDrivePath & "\FullBsckup"

        'ターゲットフォルダを作成しておく
        フォルダが存在しなければ作成する(targetFullBackupPath)

        'チェックされたフォルダを圧縮しながらローカルバックアップ.　その後、OneDriveにコピー
        For Each itemX As ListViewItem In lvフォルダ.CheckedItems
            Dim folder As String = itemX.Text
            Dim sourcePath As String = GetPath(DalrorioPath.DevelopmentFolder, "") & "\" & folder
            win.msg.Text = "バックアップしています：" & folder
            win.Refresh()

            ' SubjectData is not zipped: the user picks single files from a list, and each is
            ' copied straight into FullBsckup\SubjectData.
            If folder = "SubjectData" Then
                Dim sourcePathS As String = GetPath(DalrorioPath.DevelopmentFolder, "") & "\SubjectData"
                Dim targetPathS As String = targetOneDrivePath & "\FullBsckup\SubjectData"
                フォルダが存在しなければ作成する(targetPathS)

                Dim frm As New リストSelecter
                frm.lblMsg.Text = "バックアップする科目データを指定してください（複数選択可）"
                frm.listリスト.MultiSelect = True
                frm.listリスト.Columns.Add("科目データ", 200)
                For Each path As String In IO.Directory.GetFiles(sourcePathS)
                    Dim item As New ListViewItem(IO.Path.GetFileName(path))
                    frm.listリスト.Items.Add(item)
                Next

                ' Cancelling the picker skips only this folder; the remaining checked folders and
                ' files are still backed up.
                If Not frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    frm.Dispose()
                    Continue For
                End If

                Dim filesX As String

                For Each selected As ListViewItem In frm.listリスト.SelectedItems
                    win.msg.Text = "バックアップしています：" & folder & vbNewLine & selected.Text
                    win.Refresh()
                    filesX = targetPathS & "\" & selected.Text
                    ' An existing copy is deleted first because File.Copy without the overwrite
                    ' flag throws when the target exists.
                    If IO.File.Exists(filesX) = True Then
                        IO.File.Delete(filesX)
                    End If
                    IO.File.Copy(sourcePathS & "\" & selected.Text, filesX)
                Next
                frm.Dispose()

            Else

                ' Example: folder Tools becomes Tools.zip, written for a moment in the development
                ' folder, copied to ...\DalrorioBack\FullBsckup\Tools.zip, then deleted locally.
                Dim targetZipFile As String = folder & ".zip"
                Dim targetZipFileFullPath As String = GetPath(DalrorioPath.DevelopmentFolder, "") & "\" & targetZipFile
                If IO.File.Exists(targetZipFileFullPath) = True Then
                    IO.File.Delete(targetZipFileFullPath)
                End If
                zipファイル圧縮するByZipFileクラス(sourcePath, targetZipFileFullPath, IO.Compression.CompressionLevel.Fastest)

                'OneDriveにコピーする
                Dim targetZipFileOneDrive As String = targetFullBackupPath & "\" & targetZipFile
                If IO.File.Exists(targetZipFileOneDrive) = True Then
                    IO.File.Delete(targetZipFileOneDrive)
                End If
                IO.File.Copy(targetZipFileFullPath, targetZipFileOneDrive)

                'ローカルバックアップを削除する
                If IO.File.Exists(targetZipFileFullPath) = True Then
                    IO.File.Delete(targetZipFileFullPath)
                End If
            End If

        Next

        ' Checked top-level files are copied unzipped, and any earlier copy in FullBsckup is
        ' replaced.
        For Each itemX As ListViewItem In lvファイル.CheckedItems

            Dim file As String = itemX.Text
            Dim sourcePath As String = GetPath(DalrorioPath.DevelopmentFolder, "") & "\" & file
            win.msg.Text = "バックアップしています：" & file
            win.Refresh()

            Dim fileX As String = targetFullBackupPath & "\" & file
            If IO.File.Exists(fileX) = True Then
                IO.File.Delete(fileX)
            End If
            IO.File.Copy(sourcePath, fileX)
        Next

        Finally
            ' The waiting form is closed even when a zip or copy step throws; the exception then
            ' propagates, which skips the completion message and the OK result.
            win.Close()
        End Try

        MsgBox("フルバックアップが完了しました")
        ' Setting DialogResult closes the form when it was shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Function 保存先を指定する() As String

        'レジストリから取得する
        Dim RegistryX As String = "DalrorioDevBackupOneDrivePath"
        ' path is an Object so it can hold both the registry value and the dialog's string; it
        ' becomes a String when passed to 保存先が不適切.
        Dim path As Object = GetRegistry(サブキー区分.CurrentUser_Staff, RegistryX, "")
        Dim message As String = "バックアップ先のOneDriveを指定してください"

        ' The folder dialog opens only when the stored path fails validation, so a valid saved
        ' path is reused without asking.
        If 保存先が不適切(path) = True Then

            Dim folderBrowserDialog1 As New FolderBrowserDialog

            folderBrowserDialog1.Description = message
            '新しいフォルダを作成するボタンを表示する
            folderBrowserDialog1.ShowNewFolderButton = True
            'ユーザーが選択できる最上位のフォルダを指定する
            folderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer


            If folderBrowserDialog1.ShowDialog() = DialogResult.OK Then

                path = folderBrowserDialog1.SelectedPath

                ' A chosen folder that breaks the same rules is rejected, and nothing is written
                ' to the registry.
                If 保存先が不適切(path) = True Then
                    MsgBox("指定したフォルダは不適切です")
                    Return ""
                End If
            Else
                Return ""
            End If
        End If

        'レジストリに書き込む
        SetRegistry(サブキー区分.CurrentUser_Staff, RegistryX, path)

        Return path
    End Function

    ''' <summary>
    ''' Returns True when the folder is unusable. Example: D:\OneDrive\DalrorioBack passes if it
    ''' exists; D:\Backup\DalrorioBack fails the OneDrive substring check, and D:\OneDrive\Back
    ''' fails the suffix check. In VB, Nothing compares equal to an empty string, so it also counts
    ''' as unusable.
    ''' </summary>
    Private Function 保存先が不適切(ByVal Target As String) As Boolean

        '空白であってはならない
        '　存在しないフォルダであってはならない
        '　末尾が"DalrorioBack"でなければならない
        If Not (Target <> "" AndAlso System.IO.Directory.Exists(Target) _
           AndAlso Target.EndsWith("DalrorioBack")) Then
            Return True
        End If

        'OneDriveではないディレクトリは不適切
        If Target.Contains("OneDrive") = False Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' The d buttons check or clear every item in the folder list.
    ''' </summary>
    Private Sub btnすべて選択d_Click(sender As Object, e As EventArgs) Handles btnすべて選択d.Click
        For Each item As ListViewItem In lvフォルダ.Items
            item.Checked = True
        Next
    End Sub

    Private Sub btnすべて解除d_Click(sender As Object, e As EventArgs) Handles btnすべて解除d.Click
        For Each item As ListViewItem In lvフォルダ.Items
            item.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' The f buttons check or clear every item in the file list.
    ''' </summary>
    Private Sub btnすべて選択f_Click(sender As Object, e As EventArgs) Handles btnすべて選択f.Click
        For Each item As ListViewItem In lvファイル.Items
            item.Checked = True
        Next
    End Sub

    Private Sub btnすべて解除f_Click(sender As Object, e As EventArgs) Handles btnすべて解除f.Click
        For Each item As ListViewItem In lvファイル.Items
            item.Checked = False
        Next
    End Sub
End Class
