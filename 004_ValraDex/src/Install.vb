''' <summary>
''' Installs from a source package into target folders: Install reads the silent flag, refuses a
''' service pack when no target path exists, registers a URL protocol whose open command runs the
''' target folder's executable with the link, applies optional premium, school ID and listed file
''' copies, and extracts the program archives when the packaged program sync time is newer or no
''' local one exists. Unless the type is ProgramOnly, it then marks subjects to install or update,
''' copies each marked subject through 科目関連をコピー, adds or updates its row in the subject table, and
''' records an install log. IsInsideFolder keeps service-pack deletions inside their mapped folder.
''' </summary>
Public Class Install
    Public Shared Sub Install()
        'インストール時にサイレントモードにするかどうか
        Dim SilentInstall As Boolean = インストールの設定を読み込む(GetSourcePath(SourceType.InstallSettings_xml), _
                                           InstallSettingsProperty.SilentInstall)

        ' Only a service pack needs an existing install; an empty target path stops it before any
        ' registry or file change.
        If Dalrorio.InstallType = InstallType.ServicePack Then
            If GetTargetPath(Path.Target) = "" Then
                '値が空の場合のエラー処理
                MsgBox("Service pack can not be applied because Dalrorio is not installed", MsgBoxStyle.SystemModal)
                Exit Sub
            End If
        End If

        '▼▼▼レジストリ登録（直リンク用）▼▼▼
        Dim Keyコマンドオプション実行フォルダ As Microsoft.Win32.RegistryKey
        ' The same key is opened twice to set its default value (the protocol description) and the
        ' empty "URL Protocol" value, which together make Windows treat it as a URL scheme.
        Keyコマンドオプション実行フォルダ = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\narerodirectlink")
        Keyコマンドオプション実行フォルダ.SetValue("", "URL:narerodirectlink Protocol")
        Keyコマンドオプション実行フォルダ.Close()
        Keyコマンドオプション実行フォルダ = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\narerodirectlink")
        Keyコマンドオプション実行フォルダ.SetValue("URL Protocol", "")
        Keyコマンドオプション実行フォルダ.Close()
        ' The default value of shell\open\command is the command Windows runs for links of this
        ' scheme, with %1 receiving the whole link text.
        Keyコマンドオプション実行フォルダ = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Classes\narerodirectlink\shell\open\command")

        Dim StartupPath As String = GetTargetPath(Path.Target)
        'ValraDexのStartupPathは%SystemRoot%\System32になって
        'しまうため使用できない。
        'そのため、Dalrorio.exeのStartupPathを使用する。
        Keyコマンドオプション実行フォルダ.SetValue("", """" + StartupPath + "\Dalrorio.exe"" %1")
        Keyコマンドオプション実行フォルダ.Close()
        '▲▲▲レジストリ登録（直リンク用）▲▲▲

        'プレミアムシステムのオプション登録
        If System.IO.File.Exists(GetSourcePath(SourceType.Source) + "EnablePremiumSystem.ini") Then
            レジストリ書き込み("SOFTWARE\\Dalrorio\\" + Dalrorio.ProductName, "psプレミアムシステム有効_初期値", True, レジストリ種別.LocalMachine)

            ' The school ID is written only inside the premium branch, so RegisterSchoolID.ini
            ' alone has no effect.
            If System.IO.File.Exists(GetSourcePath(SourceType.Source) + "RegisterSchoolID.ini") Then
                Dim スクールID As String = テキストファイルを読み込み(GetSourcePath(SourceType.Source) + "RegisterSchoolID.ini")
                レジストリ書き込み("SOFTWARE\\Dalrorio\\" + Dalrorio.ProductName, "psスクールID", スクールID, レジストリ種別.LocalMachine)
            End If
        End If

        'Narero配布時のインストール設定ファイルfilesFromPackageToProgramFiles.iniが
        '存在していれば、リストに従って、パッケージからProgramFilesへコピーする
        If System.IO.File.Exists(GetSourcePath(SourceType.Source) + "FilesFromPackageToProgramFiles.ini") Then
            Dim content As String = テキストファイルを読み込み(GetSourcePath(SourceType.Source) + "FilesFromPackageToProgramFiles.ini")
            ' The list is comma separated relative names; e.g. "a.dll,b.ini" copies source a.dll
            ' and b.ini to the same names under the target folder.
            Dim File() As String = content.Split(",")
            For Each [each] As String In File
                存在すればコピー(GetSourcePath(SourceType.Source) + [each], GetTargetPath(Path.Target) + "\" + [each])
            Next
        End If

        'クラウド上のプログラムの同期日時が
        'ローカルのプログラムの同期日時より新しいかどうか
        Dim IsTryingToInstallProgram As Boolean = False
        ' No recorded local program sync time means the program was never synced, so the archives
        ' are extracted.
        If Dalrorio.ProgramSyncTime Is Nothing Then
            IsTryingToInstallProgram = True
        ElseIf DataContract非シリアル化(Of Date?)(GetSourcePath(SourceType.SyncTime_Program_xml)) > Dalrorio.ProgramSyncTime Then
            IsTryingToInstallProgram = True
        Else
            IsTryingToInstallProgram = False
        End If

        '製品に属する科目関連情報をコピー
        If IsTryingToInstallProgram = True Then
            Zipファイル展開(GetSourcePath(SourceType.ProgramFiles_zip), GetTargetPath(Path.Target), SilentInstall)
            Zipファイル展開(GetSourcePath(SourceType.CommonData_zip), GetTargetPath(Path.CommonData_Target), SilentInstall)
            Zipファイル展開(GetSourcePath(SourceType.LearningItems_zip), GetTargetPath(Path.LearningItems_Target), SilentInstall)
            存在すればコピー(GetSourcePath(SourceType.SyncTime_Program_xml), _
                                     GetTargetPath(Path.SyncTime_Target) + "\Program.SyncTime.xml")
            ' Only service packs overwrite the installer executable, its config and XML, and the
            ' two library DLLs in the target folder.
            If Dalrorio.InstallType = InstallType.ServicePack Then
                存在すればコピー(GetSourcePath(SourceType.ValraDex_exe), GetTargetPath(Path.Target) + "\ValraDex.exe")
                存在すればコピー(GetSourcePath(SourceType.ValraDex_config), GetTargetPath(Path.Target) + "\ValraDex.exe.config")
                存在すればコピー(GetSourcePath(SourceType.ValraDex_xml), GetTargetPath(Path.Target) + "\ValraDex.xml")

                存在すればコピー(GetSourcePath(SourceType.StorageClient_dll), GetTargetPath(Path.Target) + "\Microsoft.WindowsAzure.StorageClient.dll")
                存在すればコピー(GetSourcePath(SourceType.Ionic_Zip_dll), GetTargetPath(Path.Target) + "\Ionic.Zip.dll")
            End If
        End If

        ' ProgramOnly stops here, so no subject data is copied, no subject table row is changed
        ' and no install log is written.
        If Dalrorio.InstallType = InstallType.ProgramOnly Then
            Exit Sub
        End If

        'CommonDataと該当科目のクラウドデータを
        'パッケージからNareroへコピー
        Dalrorio.データバインド()
        Dim 科目ID As String
        ' Each subject ID of the product is looked up in the subject master, and only subjects the
        ' master marks for installation are considered.
        For Each 科目ID In Dalrorio.製品マスター.科目ID
            Dim 科目マスター As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(科目ID)

            'インストールの対象になっているか？
            If 科目マスター.インストールする科目かどうか Then

                ' A subject missing from the local collection is added with IsTryingToInstall set,
                ' except during a service pack, which touches only subjects already installed.
                Dim 科目 As 科目 = Dalrorio.科目c.FindBy科目ID(科目マスター.科目ID)

                If 科目 Is Nothing Then
                    '科目マスター上でのインストール対象、まだインストールされていない科目
                    'このケースは発生しないような気もするが、念のため記述
                    '▼▼▼ServicePack時処理、未インストールの科目に対しての処理を行わないブロック▼▼▼
                    If Dalrorio.InstallType = InstallType.ServicePack Then
                        '科目マスター上でのインストール対象、まだインストールされていない科目の場合でも
                        'ＳＰの場合何もしない
                    Else
                        '▲▲▲ServicePack時処理、未インストールの科目に対しての処理を行わないブロック▲▲▲
                        Dalrorio.科目c.Add(New 科目 With {
                            .科目ID = 科目マスター.科目ID,
                            .IsTryingToInstall = True
                        })
                        '▼▼▼ServicePack時処理、未インストールの科目に対しての処理を行わないブロック▼▼▼
                    End If
                    '▲▲▲ServicePack時処理、未インストールの科目に対しての処理を行わないブロック▲▲▲
                Else
                    'インストール済みの科目であってもクラウド上の同期日時がローカルより新しい場合、
                    'インストール（アップデート）を実行する
                    'イメージ
                    '形式:Nullable(Of DataTime)
                    'DataTimeの内容:2001/11/11 2:11:11 または Nothing（＝無し）
                    Dim SubjectSyncTime_at_sql As Date? = DataContract非シリアル化(Of Date?)(GetSourcePath(SourceType.SyncTime_xml, 科目マスター.科目ID))
                    ' An installed subject is flagged only when the packaged sync time is later
                    ' than the local one, e.g. a package one day newer flags it; Nothing on either
                    ' side makes the comparison not true and leaves it unflagged.
                    If SubjectSyncTime_at_sql > 科目.SubjectSyncTime Then
                        科目.IsTryingToInstall = True
                    End If
                End If
            End If
        Next

        ' For each subject to install, its files are copied first, then its row in the subject
        ' table is created or its version refreshed.
        For Each 科目 As 科目 In Dalrorio.科目c.TryingToInstallSubject
            科目関連をコピー(科目.科目ID, SilentInstall, Dalrorio.InstallType = InstallType.ServicePack)

            Dim sysdt As Data.DataTable = Dalrorio.科目c.DataSetSubjects.Tables("科目tbl")
            Dim sysdr As Data.DataRow = sysdt.Rows.Find(New Object() {科目.科目ID})
            ' Rows.Find relies on the table's primary key on 科目ID; a new row starts with クラウド
            ' False, while an existing row only gets its Version updated.
            If sysdr Is Nothing Then
                sysdr = sysdt.NewRow
                sysdr.Item("科目ID") = 科目.科目ID
                sysdr.Item("クラウド") = False
                sysdt.Rows.Add(sysdr)
            Else
                sysdr.Item("Version") = 科目.SubjectVersion
            End If
        Next
        'Annexファイルがインストールされていることが前提である処理を除く
        'ログ採取、同期日時更新、科目マスター上アップデート
        Dalrorio.科目c.DataSetSubjects更新()

        ' False marks this as an install record, so the product ID and name set below are logged
        ' instead of the fixed update values.
        Dim installLog As InstallLog = New InstallLog(False)

        installLog.InstallDateTime = Now
        installLog.SeihinID = Dalrorio.製品マスター.製品ID
        installLog.SeihinName = Dalrorio.製品マスター.製品名
        installLog.SubjectString = Dalrorio.製品マスター.科目文字列
        ' Both versions go into one text, e.g. current 3.1 and program 2.0 give "CurrentVer 3.1
        ' ProgramVer 2.0".
        installLog.Version = "CurrentVer " & Dalrorio.Version & " ProgramVer " & Dalrorio.ProgramVersion
        インストールログを記録する(installLog)

        '再起動はServicePack時だけにする。
        If Dalrorio.InstallType = InstallType.ServicePack Then
            MsgBox("Application of service pack is completed", MsgBoxStyle.SystemModal)
        End If
    End Sub

    ''' <summary>
    ''' Copies one subject's question data, on a service pack first deletes that subject's SP-only
    ''' files named in the update list, then extracts each content archive into its target folder;
    ''' the subject sync time is copied last, only after every earlier step has returned.
    ''' </summary>
    Private Shared Sub 科目関連をコピー(ByVal 科目ID As String, ByVal サイレントインストール As Boolean, ByVal ServicePack As Boolean)
        '問題データファイルをコピー
        存在すればコピー(GetSourcePath(SourceType.QuestionData_xml, 科目ID), GetTargetPath(Path.QuestionData_Target) + "\" + 科目ID + ".QuestionData.xml")

        'ServicePackの場合update listに記載されているファイル
        'ダウンロード前に既にダウンロードされている削除の対象を削除する
        'データフローはUpdateListFile.xml → update list → File.Delete
        If ServicePack Then
            Dim 中間ファイル_update_list_from_source As DalrorioCloudService.アップデート() = _
            DataContract非シリアル化(Of DalrorioCloudService.アップデート())(GetSourcePath(SourceType.UpdateList_xml))

            Dim アップデート中間ファイル As DalrorioCloudService.アップデート
            ' Only entries whose update kind is SP専用 and whose subject matches this call are
            ' processed; other subjects' entries wait for their own call.
            For Each アップデート中間ファイル In 中間ファイル_update_list_from_source.Where(
                    Function(x) x.アップデート区分 = IUpdateStructure.AddupdateKubun.SP専用 AndAlso x.科目ID = 科目ID)
                ' The container name maps to a local folder and the blob name is appended as a
                ' relative path, which could hold subfolders or .. segments, hence the containment
                ' check below.
                Dim 削除対象フォルダ As String = GetLocalFolderByContainerName(アップデート中間ファイル.コンテナ名) & "\"
                Dim 削除対象ファイルへのパス As String = 削除対象フォルダ & アップデート中間ファイル.ブロブ名
                ' A file is deleted only if its resolved path stays inside the mapped folder and
                ' it exists; missing files are skipped.
                If IsInsideFolder(削除対象フォルダ, 削除対象ファイルへのパス) AndAlso System.IO.File.Exists(削除対象ファイルへのパス) Then
                    System.IO.File.Delete(削除対象ファイルへのパス)
                End If
            Next

        End If
        ' Guide, resource, resource-correct and instruction archives go through the UTF8 variant;
        ' demo, simulation and completion-example archives use the plain one.
        Zipファイル展開(GetSourcePath(SourceType.Demo_zip, 科目ID), GetTargetPath(Path.Demo_Target), サイレントインストール)
        Zipファイル展開ByUTF8(GetSourcePath(SourceType.Guide_zip, 科目ID), GetTargetPath(Path.Guide_Target), サイレントインストール)
        Zipファイル展開ByUTF8(GetSourcePath(SourceType.Resource_zip, 科目ID), GetTargetPath(Path.Resource_Target), サイレントインストール)
        Zipファイル展開ByUTF8(GetSourcePath(SourceType.ResourceCorrect_zip, 科目ID), GetTargetPath(Path.ResourceCorrect_Target), サイレントインストール)
        Zipファイル展開(GetSourcePath(SourceType.Simulation_zip, 科目ID), GetTargetPath(Path.Simulation_Target), サイレントインストール)

        Zipファイル展開(GetSourcePath(SourceType.CompletionExample_zip, 科目ID), GetTargetPath(Path.CompletionExample_Target), サイレントインストール)
        Zipファイル展開ByUTF8(GetSourcePath(SourceType.Instruction_zip, 科目ID), GetTargetPath(Path.Instruction_Target), サイレントインストール)
        存在すればコピー(GetSourcePath(SourceType.SyncTime_xml, 科目ID), GetTargetPath(Path.SyncTime_Target) + "\" + 科目ID + ".SyncTime.xml")
    End Sub

    ''' <summary>
    ''' Resolves both paths to absolute form and checks a prefix match, so .. segments cannot lead
    ''' outside the base folder.
    ''' </summary>
    Private Shared Function IsInsideFolder(ByVal baseFolder As String, ByVal filePath As String) As Boolean
        Try
            Dim fullBase As String = System.IO.Path.GetFullPath(baseFolder)
            ' The trailing separator stops a sibling with the same prefix from matching: base
            ' C:\data accepts C:\data\a.txt but rejects C:\database\a.txt.
            If Not fullBase.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
                fullBase &= System.IO.Path.DirectorySeparatorChar
            End If
            Dim fullPath As String = System.IO.Path.GetFullPath(filePath)
            ' Case is ignored, as in Windows file names; e.g. base C:\Data\ with
            ' C:\Data\..\Windows\x.dll resolves to C:\Windows\x.dll and returns False.
            Return fullPath.StartsWith(fullBase, System.StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Any path GetFullPath rejects, such as one with invalid characters, returns False, so
            ' that entry is not deleted.
            Return False
        End Try
    End Function
End Class
