' Dialog that backs up a fixed set of development folders into a timestamped local folder,
' optionally zips them into a OneDrive folder, and then prunes older backups. On load it restores
' its choices from per-user registry values and checks the items saved as the short-term set. On
' OK it stores the choices, picks short-term or long-term mode, and calls 開発環境バックアップ. That method
' resolves both destinations through 保存先を指定する, copies the folders, zips them to OneDrive when
' asked, and passes newest-first folder names to 過去のバックアップを削除_共通処理, which keeps as many as the
' count box says.
Imports IxleTia.CommonCode
Imports Ionic.Zip
Imports System.IO.Compression

Public Class DevBackupConditions

    ''' <summary>
    ''' Maps each list item's text to its checked state. 開発環境バックアップ copies only the True entries in
    ''' short-term mode and every entry in long-term mode. Dictionary.Add would throw on a duplicate
    ''' text, and the fixed item list has none.
    ''' </summary>
    Private ReadOnly Property 保存アイテム() As Dictionary(Of String, Boolean)
        Get
            Dim _保存アイテム As New Dictionary(Of String, Boolean)
            For Each item As ListViewItem In lv保存アイテム.Items
                _保存アイテム.Add(item.Text, item.Checked)
            Next
            Return _保存アイテム
        End Get
    End Property
    ''' <summary>
    ''' Returns the texts of the checked items in list order. Joining them with commas therefore
    ''' gives the same string for the same selection, which btnOK_Click compares with the saved one.
    ''' </summary>
    Private ReadOnly Property 短期保存アイテム() As String()
        Get
            Dim item() As String = {}
            For Each chkItem As ListViewItem In lv保存アイテム.CheckedItems
                CommonCode.配列の末尾に値を追加(item, chkItem.Text)
            Next
            Return item
        End Get
    End Property

    Private Sub FullBackupConditions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ' Each setting falls back to its default when the registry value is absent: five backups
        ' kept, local target, short-term items, no OneDrive and no shutdown.
        cmb回数.Text = GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupCount", "5")
        CommonCode.グループボックス選択項目設定(gpバックアップ先, GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupTarget", "rbローカル"))
        CommonCode.グループボックス選択項目設定(gpバックアップアイテム, GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackuItemType", "rb短期保存アイテム"))
        CkOneDriveにバックアップ.Checked = GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupOneDrive", False)
        ck終了.Checked = GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupShutdown", False)

        lv保存アイテム_バインド()
    End Sub

    Private Sub lv保存アイテム_バインド()
        Dim allItem = {
            "Dalrorio\Dalrorio",
            "Dalrorio\DorteRio",
            "DalrorioCloudService",
            "Dalrorio\ValraDex",
            "Dalrorio\References",
            "Dalrorio\ControlsPropertiesManager",
            "Dalrorio\ResourceManager",
            "Dalrorio\DalrorioInstallShieldProject",
            "Dalrorio\DalrorioInstallShieldProjectSmall",
            "Dalrorio\DalrorioInstallShieldProjectTW",
            "Dalrorio\JalteLio",
            "Dalrorio\ResourceCorrect",
            "psServicev2",
            "psWorkerv2",
            "psWorkerv3",
            "Dalrorio\DalrorioDeployment"
                      }
        ' The saved short-term set is a comma-joined string of item texts. An empty value becomes
        ' an empty array, so no item starts checked.
        Dim [short] As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupShortTerm", "")
        Dim shortItem() As String
        If [short] = "" Then
            shortItem = {}
        Else
            shortItem = [short].Split(",")
        End If


        For Each item As String In allItem
            Dim newItem As New ListViewItem(item)
            ' Matching is on the whole text. A saved text that is no longer in allItem is ignored,
            ' and an item that is not in the saved set starts unchecked.
            If shortItem.Contains(item) Then
                newItem.Checked = True
            End If
            lv保存アイテム.Items.Add(newItem)
        Next

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If ck終了.Checked Then
            ' Returning here cancels before any setting is saved.
            If MsgBox("シャットダウンする場合は、ナレロー以外のアプリ（VisualStudioなど）をすべて閉じてください。" & vbCrLf & "シャットダウンしてよろしいですか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then
                Return
            End If
        End If

        ' Choices are stored before the mode checks below. They stay saved even if the user then
        ' cancels the long-term prompt or an exception is thrown.
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupCount", cmb回数.Text)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupTarget", CommonCode.グループボックス選択項目取得(gpバックアップ先))
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackuItemType", CommonCode.グループボックス選択項目取得(gpバックアップアイテム))
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupOneDrive", CkOneDriveにバックアップ.Checked)
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupShutdown", ck終了.Checked)

        'コピー開始
        Dim 値 = Now
        Dim 保存アイテム区分 As 保存アイテム区分
        ' The mode comes from the name of the selected radio button.
        Select Case CommonCode.グループボックス選択項目取得(gpバックアップアイテム)
            Case "rb短期保存アイテム"
                保存アイテム区分 = 保存アイテム区分.短期保存
            Case "rb長期保存アイテム"
                保存アイテム区分 = 保存アイテム区分.長期保存
            Case Else
                Throw New Exception("保存アイテム区分が不適切です")
        End Select

        Dim 今回の短期保存アイテム = String.Join(",", 短期保存アイテム)
        Dim 前回の短期保存アイテム As String = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupShortTerm", "")
        ' A selection that differs from the last run's switches to a long-term backup of all
        ' items. On a first run nothing is saved yet, so any checked item makes the strings
        ' differ. Cancelling aborts without backing up or updating the saved selection.
        If 今回の短期保存アイテム <> 前回の短期保存アイテム Then
            If MsgBox("保存アイテムの構成が変わりました。ローカルに長期保存をします", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                保存アイテム区分 = 保存アイテム区分.長期保存
            Else
                Return
            End If
        End If

        開発環境バックアップ(CkOneDriveにバックアップ.Checked, Me.保存アイテム, 保存アイテム区分, 値)
        ' The selection is saved only after the backup call returns, so the next run compares
        ' against it. This also happens when 開発環境バックアップ returned early because no destination was
        ' chosen.
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioDevBackupShortTerm", 今回の短期保存アイテム)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Copies the items under the local destination into a folder named from バックアップ時刻. Short-term
    ''' backups use "yyMMdd.HHmmss" and long-term backups append ".L".
    ''' </summary>
    Public Sub 開発環境バックアップ(ByVal IsOneDrive As Boolean, ByVal 保存アイテム As Dictionary(Of String, Boolean), ByVal バックアップ区分 As 保存アイテム区分, ByVal バックアップ時刻 As Date)
        Dim DevBackup As String = 保存先を指定する(False)
        Dim DevBackupOneDrive As String = 保存先を指定する(True)
        ' Both destinations are resolved, with a prompt if needed, even when IsOneDrive is False.
        ' If either is not chosen or is invalid, nothing is backed up.
        If DevBackup = "" OrElse DevBackupOneDrive = "" Then Return

        Dim Waiting As New WaitingForm
        Waiting.DalrorioSettings無効 = True
        Waiting.Show()
        Waiting.Refresh()

        IO.Directory.CreateDirectory(DevBackup)
        ' Item keys are resolved relative to the folder one level above the configured development
        ' folder, so a key with a backslash names a nested subfolder under it.
        Dim DevelopmentFolder As String = CommonCode.指定した階層上のパス(Dalrorio.GetPath(DalrorioPath.DevelopmentFolder, ""), 1)

        'ローカルバックアップ開始
        Dim BackupFolderL As String = DevBackup & "\" & Format(バックアップ時刻, "yyMMdd.HHmmss") & ".L"
        Dim BackupFolder As String = DevBackup & "\" & Format(バックアップ時刻, "yyMMdd.HHmmss")


        '各アイテムのバックアップ
        For Each fn In 保存アイテム
            Waiting.msg.Text = "バックアップしています：" & vbCrLf & fn.Key
            Waiting.Refresh()
            Dim DevelopmentFolder_fn As String = DevelopmentFolder & "\" & fn.Key

            ' A failure on one item is shown and the loop moves on, so one missing or locked
            ' folder does not stop the rest.
            Try
                Select Case バックアップ区分
                    Case 保存アイテム区分.短期保存 '短期と過去バックアップのパスが異なる
                        If fn.Value Then
                            ' Only the last folder name is kept, so "Dalrorio\Dalrorio" is stored
                            ' as "Dalrorio". Two items with the same last name would share one
                            ' folder.
                            CommonCode.フォルダをコピー(DevelopmentFolder_fn, BackupFolder & "\" & New IO.DirectoryInfo(DevelopmentFolder_fn).Name, True)
                        End If
                    Case 保存アイテム区分.長期保存
                        CommonCode.フォルダをコピー(DevelopmentFolder_fn, BackupFolderL & "\" & New IO.DirectoryInfo(DevelopmentFolder_fn).Name, True)
                    Case Else
                        Throw New Exception("保存アイテム区分が不適切です")
                End Select
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & New IO.DirectoryInfo(DevelopmentFolder_fn).Name, MsgBoxStyle.SystemModal)
            End Try

        Next

        'Website
        Waiting.msg.Text = "バックアップしています：" & vbCrLf & "DalrorioWebsite"
        Waiting.Refresh()
        Dim DevelopmentFolderWeb As String = "C:\Users\devuser\OneDrive - 株式会社ナレロー\Contents\DalrorioWebsite\DalrorioWebsite"
        Dim BackupFolderWeb As String
        Select Case バックアップ区分
            Case 保存アイテム区分.短期保存 '短期と過去バックアップのパスが異なる
                BackupFolderWeb = BackupFolder & "\" & New IO.DirectoryInfo(DevelopmentFolderWeb).Name
            Case 保存アイテム区分.長期保存
                BackupFolderWeb = BackupFolderL & "\" & New IO.DirectoryInfo(DevelopmentFolderWeb).Name
            Case Else
                Throw New Exception("保存アイテム区分が不適切です")
        End Select
        ' The website folder is copied only when it exists. It does not depend on any checkbox and
        ' goes into the folder for the current mode.
        If IO.Directory.Exists(DevelopmentFolderWeb) Then
            CommonCode.フォルダをコピー(DevelopmentFolderWeb, BackupFolderWeb, True)
        End If


        If IsOneDrive Then 'OneDriveへのコピー
            Waiting.msg.Text = "圧縮しています：短期保存アイテム"
            Waiting.Refresh()
            ' Zips are written beside the local folders, copied into the OneDrive destination
            ' under the same file name, and then deleted locally. The Exists checks skip whichever
            ' of the two folders this mode did not create.
            Dim zipFileName As String = BackupFolder & ".zip"
            If IO.Directory.Exists(BackupFolder) Then
                CommonCode.zipファイル圧縮するByZipFileクラス(BackupFolder, zipFileName, CompressionLevel.Fastest)
            End If

            Waiting.msg.Text = "圧縮しています：長期保存アイテム"
            Waiting.Refresh()
            Dim zipFileNameL As String = BackupFolderL & ".zip"
            If IO.Directory.Exists(BackupFolderL) Then
                CommonCode.zipファイル圧縮するByZipFileクラス(BackupFolderL, zipFileNameL, CompressionLevel.Fastest)
            End If

            Waiting.msg.Text = "OneDriveにコピーしています"
            Waiting.Refresh()

            ' File.Copy without the overwrite flag throws if a zip with that name is already in
            ' the OneDrive folder.
            If IO.File.Exists(zipFileName) Then IO.File.Copy(zipFileName, DevBackupOneDrive & "\" & IO.Path.GetFileName(zipFileName))
            If IO.File.Exists(zipFileNameL) Then IO.File.Copy(zipFileNameL, DevBackupOneDrive & "\" & IO.Path.GetFileName(zipFileNameL))

            Waiting.msg.Text = "zipファイルを削除しています"
            Waiting.Refresh()

            If IO.File.Exists(zipFileName) Then IO.File.Delete(zipFileName)
            If IO.File.Exists(zipFileNameL) Then IO.File.Delete(zipFileNameL)

        End If

        If Not IsOneDrive Then
            ' The BeforeFiles name does not match the timestamp shapes checked below, so pruning
            ' never touches it.
            If Not IO.Directory.Exists(DevBackup & "\" & "BeforeFiles") Then
                IO.Directory.CreateDirectory(DevBackup & "\" & "BeforeFiles")
            End If
        End If

        Waiting.Close()


        '古いバックアップを削除
        Dim 短期保存アイテムArray As New ArrayList
        Dim 長期保存アイテムArray As New ArrayList
        For Each folder As String In IO.Directory.GetDirectories(DevBackup)
            Dim fground = New IO.DirectoryInfo(folder).Name
            ' Only names shaped like the timestamps above are collected, so other folders in the
            ' destination are not pruned. Sorting the fixed-width yyMMdd.HHmmss text ascending and
            ' then reversing puts the newest first. A ".L" name is 15 characters long, so it never
            ' matches the 13-character test.
            If fground.Length = 13 AndAlso fground.IndexOf(".") = 6 Then '短期保存アイテムの場合：　"yyMMdd.HHmmss"
                短期保存アイテムArray.Add(New IO.DirectoryInfo(folder).Name)
            End If

            If fground.Length = 15 AndAlso fground.IndexOf(".") = 6 AndAlso fground.EndsWith(".L") Then '長期保存アイテムの場合："yyMMdd.HHmmss.L"　
                長期保存アイテムArray.Add(New IO.DirectoryInfo(folder).Name)
            End If

        Next
        短期保存アイテムArray.Sort()
        長期保存アイテムArray.Sort()
        短期保存アイテムArray.Reverse()
        長期保存アイテムArray.Reverse()


        Dim i As Integer = 1
        ' Only backups of the mode just run are pruned, and the other kind keeps its own count.
        Select Case バックアップ区分
            Case 保存アイテム区分.短期保存 '短期と過去バックアップのパスが異なる
                過去のバックアップを削除_共通処理(IsOneDrive, DevBackup, DevBackupOneDrive, 短期保存アイテムArray)
            Case 保存アイテム区分.長期保存
                過去のバックアップを削除_共通処理(IsOneDrive, DevBackup, DevBackupOneDrive, 長期保存アイテムArray)
            Case Else
                Throw New Exception("保存アイテム区分が不適切です")
        End Select

    End Sub

    ''' <summary>
    ''' Walks the newest-first names and deletes every entry past the count in cmb回数: the local
    ''' folder and, when IsOneDrive is set, the matching zip in the OneDrive folder. With a count of
    ''' 5 and seven names, i reaches 6 and 7 for the two oldest, and those two are removed.
    ''' </summary>
    Private Sub 過去のバックアップを削除_共通処理(ByVal IsOneDrive As Boolean, ByVal Target As String, ByVal TargetOneDrive As String, array As ArrayList)
        Dim Waiting As New WaitingForm("過去のバックアップを削除しています：")
        Waiting.DalrorioSettings無効 = True
        Waiting.Show()
        Waiting.Refresh()
        Dim i As Integer = 1
        For Each BackupName As String In array
            ' cmb回数.Text is converted to a number for the comparison, so text that is not numeric
            ' makes this throw.
            If i > cmb回数.Text Then
                Waiting.msg.Text = "過去のバックアップを削除しています：" & vbCrLf & BackupName
                Waiting.Refresh()

                If IO.Directory.Exists(Target & "\" & BackupName) Then
                    Try
                        CommonCode.フォルダを根こそぎ削除(Target & "\" & BackupName)
                    Catch ex As Exception
                        MsgBox(ex.Message & vbCrLf & New IO.DirectoryInfo(Target & "\" & BackupName).Name, MsgBoxStyle.SystemModal)
                    End Try
                End If
            End If

            If IsOneDrive Then
                If i > cmb回数.Text Then

                    ' Zip names come from local folder names, so a OneDrive zip whose local folder
                    ' is already gone is never found here.
                    Dim zipFileName = BackupName & ".zip"
                    Waiting.msg.Text = "過去のバックアップを削除しています。：" & vbCrLf & zipFileName
                    Waiting.Refresh()
                    If IO.File.Exists(TargetOneDrive & "\" & zipFileName) Then
                        Try
                            IO.File.Delete(TargetOneDrive & "\" & zipFileName)
                        Catch ex As Exception
                            MsgBox(ex.Message & vbCrLf & New IO.DirectoryInfo(TargetOneDrive & "\" & zipFileName).Name, MsgBoxStyle.SystemModal)
                        End Try
                    End If
                End If
            End If
            ' i counts every entry, including those that were kept or failed to delete.
            i = i + 1
        Next
        Waiting.Close()
    End Sub

    ''' <summary>
    ''' Reads the stored path for the chosen destination and shows a folder dialog only when 保存先が不適切
    ''' rejects that path. A valid path is written back to the registry. An empty return means the
    ''' user cancelled or picked an unsuitable folder.
    ''' </summary>
    Private Function 保存先を指定する(OneDrive As Boolean) As String
        Dim path As String
        Dim msg As String
        Dim name As String
        If OneDrive Then
            name = "DalrorioDevBackupOneDrivePath"
            msg = "バックアップ先のOneDriveを指定してください"
            path = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, name, "")
        Else
            name = "DalrorioDevBackupTargetPath"
            msg = "バックアップ先を指定してください"
            path = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, name, "")
        End If
        If 保存先が不適切(path, OneDrive) Then
            Dim FolderBrowserDialog1 As New FolderBrowserDialog

            '上の説明文
            FolderBrowserDialog1.Description = msg
            '新しいフォルダボタンの表示
            FolderBrowserDialog1.ShowNewFolderButton = True
            '初期のルートフォルダ
            FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer

            'ダイアログを表示する
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                path = FolderBrowserDialog1.SelectedPath
                ' The chosen folder gets the same check again, so a wrong pick is rejected rather
                ' than saved.
                If 保存先が不適切(path, OneDrive) Then
                    MsgBox("指定したフォルダは不適切です")
                    Return ""
                End If
            Else
                Return ""
            End If
        End If

        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, name, path)
        Return path
    End Function

    Private Function 保存先が不適切(ByVal Target As String, OneDrive As Boolean) As Boolean
        ' The checks are case-sensitive. The OneDrive target must end in "DalrorioBack" and
        ' contain "OneDrive", and the local target must not contain "OneDrive". This keeps the two
        ' destinations apart.
        If OneDrive Then '指定するのは"DalrorioBack"で終わりかつOneDriveを含むフォルダー
            ' Returns True when the folder is unsuitable. Both kinds must already exist and end in
            ' the same suffix.
            Return Target = "" OrElse Not IO.Directory.Exists(Target) OrElse Not Target.EndsWith("DalrorioBack") OrElse Not Target.Contains("OneDrive")
        Else '指定するのは"DalrorioBack"で終わりかつOneDriveを含まないフォルダー
            Return Target = "" OrElse Not IO.Directory.Exists(Target) OrElse Not Target.EndsWith("DalrorioBack") OrElse Target.Contains("OneDrive")
        End If
    End Function

    Private Sub lv保存アイテム_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles lv保存アイテム.ItemChecked
        ' Shows the total item count and how many items are checked, i.e. how many are in the
        ' short-term set.
        lblInfo.Text = "すべての保存アイテム：" & lv保存アイテム.Items.Count & "（うち短期保存アイテム：" & lv保存アイテム.CheckedItems.Count & "）"
    End Sub

    Enum バックアップ先
        ローカル
        ローカルとOneDrive
        OneDrive
    End Enum

    ''' <summary>
    ''' 短期保存 copies only checked items into the plain timestamp folder. 長期保存 copies every item into
    ''' the ".L" folder.
    ''' </summary>
    Enum 保存アイテム区分
        短期保存
        長期保存
    End Enum

End Class
