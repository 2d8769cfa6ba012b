' Collects the localizable text of a form's controls into an array of LocalizeControlProperty
' records, launches two external manager executables, writes out the list of all cultures, and
' supplies lists of form names. ReadControlProperty branches on a control's runtime type name and
' adds records through 配列の末尾に値を追加. For context menus it hands each nested menu item to
' GetContextMenuStripItemsProperties, which recurses. Each launcher reads an executable path from
' the CurrentUser_Staff registry subkey and asks for the file when the path is empty or missing.
' It then saves the chosen path and calls itself, so the second pass finds the saved path and
' starts the process.
Imports System.ServiceModel.Security

Imports WindowsApplication1.CommonCode

Partial Public Class frm_スタートメニュー
    Inherits Form

#Region "定数"

#End Region

#Region "サブルーチン"

    ''' <summary>
    ''' ローカライズ用プロパティをすべて取り出す
    ''' </summary>
    ''' <param name="LocalizeControlsProperties">ローカライズが必要なプロパティのリスト</param>
    ''' <param name="ctrl">プロパティを取り出したいコントロール</param>
    Private Sub ReadControlProperty(ByRef LocalizeControlsProperties() As LocalizeControlProperty, ByVal ctrl As Object, ByVal frm As Form)
        ' Dispatch uses the short runtime type name rather than type checks, so a class derived
        ' from one of the listed controls has a different name, falls into Case Else and yields no
        ' records.
        Dim controlType As String = ctrl.GetType.Name

        ' ctrl is typed Object, so members such as Text, Name and Items are late-bound and
        ' resolved at run time; a control lacking a member reached by its branch would fail only
        ' when that branch runs.
        Select Case controlType
            ' Plain text controls give one record with no SubControl fields; a control with empty
            ' Text adds nothing.
            Case "Label", "TextBox", "LinkLabel", "Button", "RichTextBox", "RadioButton", "CheckBox", "TabPage", "GroupBox"
                'テキストが無ければスキップ
                If ctrl.Text = "" Then Exit Sub

                Dim LocalizeControlProperty As LocalizeControlProperty = New LocalizeControlProperty With {
                    .FormName = frm.Name,
                    .MainControlType = ctrl.GetType.Name,
                    .MainControlName = ctrl.Name,
                    .Text = ctrl.Text
                }
                配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)
            Case "ListView"
                ' Each column header with text becomes a record keyed by its column index. Headers
                ' without text are skipped but keep their positions, so headers "Name", "" and
                ' "Score" give SubControlName values 0 and 2.
                Dim lsv As ListView = ctrl
                For col As Integer = 0 To lsv.Columns.Count - 1
                    If lsv.Columns(col).Text <> "" Then
                        Dim LocalizeControlProperty As LocalizeControlProperty = New LocalizeControlProperty With {
                            .FormName = frm.Name,
                            .MainControlType = ctrl.GetType.Name,
                            .MainControlName = ctrl.Name,
                            .SubControlType = lsv.Columns(col).GetType.Name,
                            .SubControlName = col,
                            .Text = lsv.Columns(col).Text
                        }
                        配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)
                    End If
                Next

            Case "ComboBox", "CheckedListBox", "ListBox"
                ' A ComboBox also records its current Text as a main record before its items;
                ' CheckedListBox and ListBox contribute only their items.
                If ctrl.GetType.Name = "ComboBox" Then
                    'テキストが無ければスキップ
                    If ctrl.Text <> "" Then
                        Dim LocalizeControlProperty As LocalizeControlProperty = New LocalizeControlProperty With {
                            .FormName = frm.Name,
                            .MainControlType = ctrl.GetType.Name,
                            .MainControlName = ctrl.Name,
                            .Text = ctrl.Text
                        }
                        配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)
                    End If
                End If

                ' Item text comes from ToString, and SubControlType is the item's own type name
                ' (String for plain string items). Empty items are skipped but indexes stay
                ' positional, so items "A", "" and "C" give records at 0 and 2.
                For i = 0 To ctrl.Items.count - 1
                    If ctrl.Items(i).ToString() <> "" Then
                        Dim LocalizeControlProperty As LocalizeControlProperty = New LocalizeControlProperty With {
                            .FormName = frm.Name,
                            .MainControlType = ctrl.GetType.Name,
                            .MainControlName = ctrl.Name,
                            .SubControlType = ctrl.Items(i).GetType.Name,
                            .SubControlName = i,
                            .Text = ctrl.Items(i).ToString
                        }
                        配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)
                    End If
                Next

            Case "ContextMenuStrip"

                ' Only entries whose type name is exactly ToolStripMenuItem are recorded, so
                ' separators and other strip items are passed over.
                For count = 0 To ctrl.Items.count - 1
                    Dim btn As Object = ctrl.Items(count)
                    If btn.GetType().Name = "ToolStripMenuItem" Then
                        Dim item As ToolStripMenuItem = DirectCast(btn, ToolStripMenuItem)
                        ' An item whose Name contains スタッフ専用 is skipped together with its whole
                        ' submenu, because the recursive call sits inside this If.
                        If item.Name.Contains("スタッフ専用") = False Then
                            Dim LocalizeControlProperty As LocalizeControlProperty = New LocalizeControlProperty With {
                                .FormName = frm.Name,
                                .MainControlType = ctrl.GetType.Name,
                                .MainControlName = ctrl.Name,
                                .SubControlType = item.GetType.Name,
                                .SubControlName = item.Name,
                                .Text = item.Text
                            }
                            配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)

                            'このドロップダウンの子供も抜き出します。
                            GetContextMenuStripItemsProperties(LocalizeControlsProperties, frm.Name, ctrl.GetType.Name, ctrl.Name, item)
                        End If
                    End If
                Next
            ' For the ToolTip component, every control returned by CommonCode.GetAllControls(frm)
            ' is checked. Each control with non-empty tooltip text gives a record whose main
            ' fields name that control. SubControlName is always the literal "ToolTip1", whatever
            ' the component is called.
            Case "ToolTip"

                Dim itm As ToolTip = ctrl

                For Each cont As Control In CommonCode.GetAllControls(frm)
                    If itm.GetToolTip(cont) <> "" Then
                        Dim LocalizeControlProperty As New LocalizeControlProperty With {
                    .FormName = frm.Name,
                    .MainControlType = cont.GetType.Name,
                    .MainControlName = cont.Name,
                    .SubControlType = itm.GetType.Name,
                    .SubControlName = "ToolTip1",
                    .Text = itm.GetToolTip(cont)
                }
                        配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)
                    End If
                Next
            ' This case and the empty cases that follow add no records, the same result as Case
            ' Else.
            Case "PictureBox"

            Case "WebBrowser"

            Case "解説Tab"

            Case "指導書Tab"
            Case "Splitter"


            Case "Chart"
            Case "TableLayoutPanel"
            Case "ProgressBar"
            Case "SplitContainer"
            Case "SplitterPanel"
            Case "DateTimePicker"
            Case "MonthCalendar"
            Case "TabControl"

            Case "ToolStripMenuItem"
            Case Else
                Exit Select
        End Select

    End Sub

    ''' <summary>
    ''' 第二階層以降のコンテキストメニューストリップの文字列を抜き出す
    ''' </summary>
    Private Sub GetContextMenuStripItemsProperties(ByRef LocalizeControlsProperties() As LocalizeControlProperty, ByVal FormName As String,
                                                   ByVal MainType As String, ByVal MainName As String, ByVal item As ToolStripMenuItem)
        ' Depth-first walk: each qualifying item is recorded before its children. Main type and
        ' name stay those of the top-level ContextMenuStrip at every depth, so nested items are
        ' told apart only by their Name.
        For Each itm As ToolStripItem In item.DropDownItems

            ' Non-menu entries and items named with スタッフ専用 end the descent on that branch.
            If itm.GetType().Name = "ToolStripMenuItem" Then
                Dim tsm As ToolStripMenuItem = itm
                If tsm.Name.Contains("スタッフ専用") = False Then
                    Dim LocalizeControlProperty As New LocalizeControlProperty With {
                        .FormName = FormName,
                        .MainControlType = MainType,
                        .MainControlName = MainName,
                        .SubControlType = tsm.GetType.Name,
                        .SubControlName = tsm.Name,
                        .Text = tsm.Text
                    }
                    配列の末尾に値を追加(LocalizeControlsProperties, LocalizeControlProperty)

                    GetContextMenuStripItemsProperties(LocalizeControlsProperties, FormName, MainType, MainName, tsm)

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' ControlsPropertiesManagerを起動する
    ''' </summary>
    Private Sub ControlsPropertiesManagerを起動() Handles menuローカライズ_ControlsPropertiesManagerを起動.Click
        ' The path is read fresh from the registry on every click, so a path saved by the
        ' recursive call below is picked up on the second pass.
        m_ControlsPropertiesManagerPath = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "ControlsPropertiesManagerPath", "")

        ' An empty value or a file that no longer exists both lead to asking the user for the
        ' executable.
        If m_ControlsPropertiesManagerPath = "" OrElse Not System.IO.File.Exists(m_ControlsPropertiesManagerPath) Then
            ' A system-modal OK/Cancel prompt; anything but OK ends the method without opening a
            ' file dialog.
            Dim result As MsgBoxResult = MsgBox("ControlsPropertiesManagerを指定してください。", MsgBoxStyle.OkCancel Or MsgBoxStyle.SystemModal)
            If result <> MsgBoxResult.Ok Then Exit Sub

            Using openFileDialog1 As New OpenFileDialog() '新しいインスタンスを生成

            'はじめに表示されるフォルダを指定する
            openFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            'オープンするファイルの種類を設定する
            openFileDialog1.Filter = "EXEファイル(*.exe)|*.exe|すべてのファイル(*.*)|*.*"
            'デフォルトで選択するファイル名を設定できる
            openFileDialog1.FileName = "ControlsPropertiesManager.exe"
            'デフォルトで表示されるフィルタを設定する(1から始まる)
            openFileDialog1.FilterIndex = 1
            'ダイアログボックスのタイトルを指定する
            openFileDialog1.Title = "開くファイルを選択してください"
            'ダイアログボックスを閉じる前に現在のディレクトリを復元する
            openFileDialog1.RestoreDirectory = True
            'ユーザーが存在しないファイルを指定したとき警告を表示する
            '省略可能。デフォルトはTrue
            openFileDialog1.CheckFileExists = True
            'ユーザーが存在しないパスを指定したとき警告を表示する
            '省略可能。デフォルトはTrue
            openFileDialog1.CheckPathExists = True
            '複数のファイルを選択できるか
            '省略可能。デフォルトはFalse
            openFileDialog1.Multiselect = False


            ' CheckFileExists is True, so an OK result points at an existing file.
            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                ' Storing the path before the recursive call lets the second pass find it in the
                ' registry and go straight to Process.Start. The recursion runs inside the Using
                ' block, so the dialog is disposed only after the launch.
                Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "ControlsPropertiesManagerPath", openFileDialog1.FileName)

                ControlsPropertiesManagerを起動()
            Else
                Exit Sub

            End If
            End Using
        Else
            ' Process.Start is given the path alone, so the executable starts with no arguments.
            System.Diagnostics.Process.Start(m_ControlsPropertiesManagerPath)

        End If
    End Sub

#End Region

#Region "イベント"

    ''' <summary>
    ''' Same prompt, save and re-enter flow as ControlsPropertiesManagerを起動, but with the
    ''' ResourceManagerPath registry value. The dialog's suggested file name, ResourcesManager.exe,
    ''' differs from the value name.
    ''' </summary>
    Friend Sub menuローカライズ_ResourceManagerを起動_Click(sender As Object, e As EventArgs) Handles menuローカライズ_ResourceManagerを起動.Click
        m_ResourceManagerPath = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "ResourceManagerPath", "")

        If m_ResourceManagerPath = "" OrElse Not System.IO.File.Exists(m_ResourceManagerPath) Then
            Dim result As MsgBoxResult = MsgBox("ResourceManagerを指定してください。", MsgBoxStyle.OkCancel Or MsgBoxStyle.SystemModal)
            If result <> MsgBoxResult.Ok Then Exit Sub

            Using openFileDialog1 As New OpenFileDialog() '新しいインスタンスを生成

            'はじめに表示されるフォルダを指定する
            openFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            'オープンするファイルの種類を設定する
            openFileDialog1.Filter = "EXEファイル(*.exe)|*.exe|すべてのファイル(*.*)|*.*"
            'デフォルトで選択するファイル名を設定できる
            openFileDialog1.FileName = "ResourcesManager.exe"
            'デフォルトで表示されるフィルタを設定する(1から始まる)
            openFileDialog1.FilterIndex = 1
            'ダイアログボックスのタイトルを指定する
            openFileDialog1.Title = "開くファイルを選択してください"
            'ダイアログボックスを閉じる前に現在のディレクトリを復元する
            openFileDialog1.RestoreDirectory = True
            'ユーザーが存在しないファイルを指定したとき警告を表示する
            '省略可能。デフォルトはTrue
            openFileDialog1.CheckFileExists = True
            'ユーザーが存在しないパスを指定したとき警告を表示する
            '省略可能。デフォルトはTrue
            openFileDialog1.CheckPathExists = True
            '複数のファイルを選択できるか
            '省略可能。デフォルトはFalse
            openFileDialog1.Multiselect = False

            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "ResourceManagerPath", openFileDialog1.FileName)

                ' Re-entry passes Nothing for sender and e; the handler never reads either
                ' argument.
                menuローカライズ_ResourceManagerを起動_Click(Nothing, Nothing)
            Else
                Exit Sub

            End If
            End Using
        Else
            System.Diagnostics.Process.Start(m_ResourceManagerPath)

        End If
    End Sub


    Private ReadOnly Property LocalizeControlsPropertiesファイル名() As String
        Get
            ' Traditional Chinese (Taiwan) gets LocalizeControlsProperties.zh-TW.xml; every other
            ' culture shares LocalizeControlsProperties.xml.
            Select Case Dalrorio.現在のカルチャ区分
                Case カルチャ区分.中国語_繁体字_台湾
                    Return "LocalizeControlsProperties.zh-TW.xml"
                Case Else
                    Return "LocalizeControlsProperties.xml"
            End Select
        End Get
    End Property

    Private Sub menuローカライズ_言語リストを出力する_Click(sender As Object, e As EventArgs) Handles menuローカライズ_言語リストを出力する.Click
        Dim flbwd As New FolderBrowserDialog()

        If flbwd.ShowDialog() = DialogResult.OK Then

            'すべてのカルチャーを取得する
            Dim infos() As Globalization.CultureInfo = Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.AllCultures)

            Dim text = ""

            For Each info As Globalization.CultureInfo In infos

                ' A line break goes before every entry except the first, so the file has no
                ' trailing newline.
                If text <> "" Then text &= vbCrLf
                ' Each line is the display name, a tab, a full-width colon and the culture name,
                ' for example "English (United States)", tab, "：en-US". The display name text
                ' depends on the UI language.
                text &= info.DisplayName & vbTab & "：" & info.Name
            Next

            ' The output always goes to Localize.txt in the chosen folder, and the same path is
            ' shown in the message that follows.
            CommonCode.テキストファイルに書き込み(text, flbwd.SelectedPath & "\Localize.txt")
            MsgBox(flbwd.SelectedPath & "\Localize.txt" & vbCrLf & "に出力しました。")
        End If


    End Sub

#End Region

#Region "関数"

    ''' <summary>
    ''' 【Dalrorio.exe用】(Developmentプロジェクトフォルダの直下にある)フォームリストを作成
    ''' </summary>
    Private ReadOnly Property フォームリスト() As String()
        Get
            ' Builds form names from the .vb files sitting directly in four fixed folders below
            ' DevelopmentFolder. GetFiles does not search subfolders, and a missing folder raises
            ' an exception out of the property.
            Dim result() As String = {}

            Dim folderNames() As String = {"Dalrorio\Forms\Main", "Dalrorio\Forms\Registration", "Dalrorio\Forms\Sub", "Dalrorio\psClient\Forms"}

            For Each folderName In folderNames
                For Each filepath In System.IO.Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.DevelopmentFolder) & "\" & folderName)
                    If System.IO.Path.GetExtension(filepath) = ".vb" Then
                        Dim fileName As String = System.IO.Path.GetFileNameWithoutExtension(filepath)
                        ' Exclusion compares the whole file name without extension, exactly and
                        ' case-sensitively, against 例外フォームリスト.
                        If 例外フォームリスト.Contains(fileName) = False Then
                            Dim pfn = fileName.Split("."c)
                            ' Drops designer files by the last dot segment, compared
                            ' case-insensitively. For example, "frm_問題.Designer.vb" gives
                            ' "frm_問題.Designer", whose last segment "designer" is skipped, while
                            ' "frm_問題.vb" has one segment and is kept. A partial-class file such
                            ' as "X.4.vb" is kept as "X.4".
                            If pfn.Count = 1 OrElse CStr(LCase(pfn(pfn.Count - 1))) <> "designer" Then
                                配列の末尾に値を追加(result, System.IO.Path.GetFileNameWithoutExtension(filepath))
                            End If
                        End If
                    End If
                Next
            Next

            Return result

        End Get
    End Property

    ''' <summary>
    ''' フォームListの中でも使用しないフォームをリストする
    ''' </summary>
    Private ReadOnly Property 例外フォームリスト() As String()
        Get
            ' Names that 例外フォームリスト drops from フォームリスト. Membership is all that matters, so the
            ' order of entries has no effect.
            Dim result() As String = {
                "アクティベイト",
                "ConditionOfflineAct",
                "FakeClientPC",
                "FlashPlayer",
                "FullBackupConditions",
                "Hirakegoma",
                "MSIBuilder",
                "アップデートと同期",
                "アップデート追加",
                "コンテンツ追加",
                "シリアルNO検索",
                "シリアルNO発行",
                "スタッフログイン",
                "スタートアップスキルチェックへようこそ",
                "スタートアップスキルチェックアンケート",
                "スタートアップスキルチェックアンケート結果",
                "スライドBuilder",
                "ナレロー色設定",
                "セットアップBuilder",
                "ローカライズリソースマネージャー",
                "不正解ダウンダミー",
                "問題Builder",
                "問題マップ",
                "学習分野ビルダ",
                "正解アップダミー",
                "習熟度を個別に変更",
                "習熟度バー描画テスト",
                "設問Builder",
                "設問判定Builder",
                "設問基準Builder",
                "設問設定Builder",
                "試験Builder",
                "随時処理",
                "psご利用申し込み",
                "psアップデート情報入力",
                "psエラーログ",
                "psクーポン管理",
                "psスクール科目",
                "psスタッフツール",
                "psスタッフログイン",
                "psメール送信テスト",
                "psログインログ",
                "ps年度",
                "ps科目",
                "ps科目テンプレート",
                "ps診断ログ",
                "ps利用者追加Model",
                "ps管理ツールModel",
                "ps管理ツールModel",
                "ps運用ツールa",
                "ps運用ツールc",
                "ps運用ツールModel",
                "ps運用ツールs",
                "ps運用ツールu"
            }

            Return result

        End Get
    End Property

    ''' <summary>
    ''' メニューを持っているフォームリスト
    ''' </summary>
    Private ReadOnly Property メニューがあるフォームリスト() As String()
        Get
            ' A new array is built on every read, so a caller may change the returned array
            ' without affecting later reads.
            Dim result() As String = {
                "frm_Index",
                "frm_スタートメニュー",
                "frm_問題",
                "ps学習計画",
                "ps学習計画テンプレート",
                "ps管理ツール",
                "ps運用ツール"
            }

            Return result
        End Get
    End Property

    ''' <summary>
    ''' ツールチップを持っているフォームリスト
    ''' </summary>
    Private ReadOnly Property ツールチップがあるフォームリスト() As String()
        Get
            ' Built afresh on each read like メニューがあるフォームリスト; names are plain form names with no
            ' folder or extension.
            Dim result() As String = {
                "frm_Index",
                "frm_ジャンプ",
                "frm_切り離しボタン",
                "frm_問題",
                "frm_関連問題",
                "ps学習計画",
                "ps学習計画テンプレート",
                "ps管理ツール",
                "ps運用ツール"
            }

            Return result
        End Get
    End Property


#End Region

End Class
