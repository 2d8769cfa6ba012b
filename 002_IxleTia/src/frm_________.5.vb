' Menu click handlers for the start-menu form, each opening a dialog or running an Office
' automation job. Several handlers keep the user's last choice in registry values under
' CurrentUser_Staff and read it back as the default next time. The property-removal handler saves
' a subject selection, then opens each matching Office file in the resource folder through
' interop, strips its document properties and saves it. The scenario handler copies each slide's
' notes text from a chosen presentation into a new Word document. The remaining handlers set flags
' and either close the form with a restart result or run backup forms that can end in a WMI
' shutdown.
Imports Ionic.Zip
Imports System.IO
Imports WbemScripting

Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Offers only subjects whose status is 認証済. After OK, it processes every .docx, .xlsx and
    ''' .pptx file whose name starts with a checked subject's ID.
    ''' </summary>
    Private Sub menuドキュメントのプロパティ削除_Click(sender As System.Object, e As System.EventArgs) Handles menuドキュメントのプロパティ削除.Click
        Dim チェックボックスリスト As New チェックボックスリストSelecter
        チェックボックスリスト.Text = "科目を指定してください"
        ' The stored value is a comma-joined list of "ID.name" entries. When it is empty, nothing
        ' has been saved yet, so every subject starts checked.
        Dim subjectIDs As String = GetRegistry(サブキー区分.CurrentUser_Staff, "GetResCleanupConditionsSubject", "")
        For Each s科目マスター As 科目マスター In Dalrorio.科目マスターc
            If s科目マスター.科目ステータス区分 = 科目ステータス区分.認証済 Then
                ' Matching uses the full "ID.name" text. With a saved value of "3.A,7.B", only
                ' subjects 3 and 7 start checked, and subject 3 renamed to "3.C" starts unchecked.
                If subjectIDs = "" OrElse SettingsChecked(subjectIDs, s科目マスター.科目ID & "." & s科目マスター.科目名) Then
                    チェックボックスリスト.CheckedListBox1.Items.Add(s科目マスター.科目ID & "." & s科目マスター.科目名, True)
                Else
                    チェックボックスリスト.CheckedListBox1.Items.Add(s科目マスター.科目ID & "." & s科目マスター.科目名, False)
                End If
            End If
        Next
        If チェックボックスリスト.ShowDialog = DialogResult.OK Then
            subjectIDs = ""
            Dim リスト科目ID = New ArrayList
            ' Each checked entry adds its part before the first "." to the ID list and its full
            ' text to the saved value. For example, "3.A" and "7.B" give IDs 3 and 7 and the
            ' stored value "3.A,7.B".
            For Each item As String In チェックボックスリスト.CheckedListBox1.CheckedItems
                リスト科目ID.Add(item.Split(".")(0))
                If subjectIDs <> "" Then
                    subjectIDs &= ","
                End If
                subjectIDs &= item
            Next
            SetRegistry(サブキー区分.CurrentUser_Staff, "GetResCleanupConditionsSubject", subjectIDs)
            Dim msgForm = New WaitingForm
            msgForm.DalrorioSettings無効 = True
            Dim リストファイル名 = New ArrayList
            ' The Finally closes the waiting form even when an Office call throws. The exception
            ' still leaves the handler, so the completion message is not shown.
            Try
            For Each 科目ID As String In リスト科目ID
                Dim s科目マスター = Dalrorio.科目マスターc.FindBy科目ID(科目ID)
                ' The pattern "ID.*" needs a dot straight after the ID. For example, ID 12 matches
                ' "12.docx" but not "123.docx".
                For Each f As String In Directory.GetFiles(GetPath(DalrorioPath.Resource, ""), s科目マスター.科目ID & ".*")
                    '待ち画面に文書名を表示
                    msgForm.msg.Text = Path.GetFileName(f)
                    ' Office calls block the UI thread, so the form is shown, repainted and given
                    ' a DoEvents pass before each file so the current file name appears.
                    msgForm.Show()
                    msgForm.Refresh()
                    Application.DoEvents()
                    ' Extensions other than these three match no case, and those files are left
                    ' untouched.
                    Select Case Path.GetExtension(f)
                        Case ".docx"
                            'ワードアプリケーションオブジェクト取得
                            Dim obj1 As New Microsoft.Office.Interop.Word.Application
                            Try
                            'オブジェクト作成（ワードブックを読み込み）
                            obj1.Documents.Open(f)
                            'ドキュメントのプロパティ削除
                            obj1.ActiveDocument.RemoveDocumentInformation(Microsoft.Office.Interop.Word.WdRemoveDocInfoType.wdRDIDocumentProperties)
                            ' Saving before Close writes the stripped properties to disk, so Close
                            ' has no pending changes to ask about.
                            obj1.ActiveDocument.Save()
                            'アクティブブックを閉じる(保存なし)
                            obj1.ActiveDocument.Close()
                            Finally
                            'ワードアプリケーションを閉じる
                            obj1.Quit(Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)
                            End Try
                        Case ".xlsx"
                            'エクセルアプリケーションオブジェクト取得
                            Dim obj1 As New Microsoft.Office.Interop.Excel.Application
                            Try
                            'オブジェクト作成（エクセルブックを読み込み）
                            obj1.Workbooks.Open(f)
                            'ドキュメントのプロパティを削除
                            obj1.ActiveWorkbook.RemoveDocumentInformation(Microsoft.Office.Interop.Excel.XlRemoveDocInfoType.xlRDIDocumentProperties)
                            obj1.ActiveWorkbook.Save()
                            'アクティブブックを閉じる(保存なし)
                            obj1.ActiveWorkbook.Close()
                            Finally
                            'エクセルアプリケーションを閉じる
                            obj1.DisplayAlerts = False
                            obj1.Quit()
                            End Try
                        Case ".pptx"
                            'パワーポイントアプリケーションオブジェクト取得
                            Dim pointApp1 As New Microsoft.Office.Interop.PowerPoint.Application
                            ' The fourth Open argument is WithWindow. PowerPoint is made visible
                            ' before opening so that the presentation window can be created.
                            pointApp1.Visible = True
                            Try
                            'オブジェクト作成（パワーポイントブックを読み込み）
                            pointApp1.Presentations.Open(f, , , True)
                            'ドキュメントのプロパティ削除
                            pointApp1.ActivePresentation.RemoveDocumentInformation(Microsoft.Office.Interop.PowerPoint.PpRemoveDocInfoType.ppRDIDocumentProperties)
                            pointApp1.ActivePresentation.Save()
                            'アクティブブックを閉じる(保存なし)
                            pointApp1.ActivePresentation.Close()
                            Finally
                            'パワーポイントアプリケーションを閉じる
                            pointApp1.Quit()
                            End Try
                    End Select
                Next
            Next
            Finally
            '待ち画面の終了
            msgForm.Close()
            End Try
            ' Reached only when every file was processed without an exception.
            MsgBox("完了", MsgBoxStyle.SystemModal, Nothing)
        End If
    End Sub

    Private Sub menu正解不正解フォーム表示_Click(sender As System.Object, e As System.EventArgs) Handles menu正解不正解フォーム表示.Click
        Dim frm = New 正解不正解フォーム表示
        frm.ShowDialog()
    End Sub
    ''' <summary>
    ''' PowerPoint is started before the Try, so the Finally quits it on every path, including when
    ''' the file dialog is cancelled.
    ''' </summary>
    Private Sub menuPowerPointシナリオ印刷_Click(sender As System.Object, e As System.EventArgs) Handles menuPowerPointシナリオ印刷.Click
        Dim pointApp1 As New Microsoft.Office.Interop.PowerPoint.Application
        Try
            'ファイルオープンダイアログのインスタンス
            Dim dialog As New OpenFileDialog
            ' When the remembered path is missing or its file no longer exists, the dialog opens
            ' in My Documents. Otherwise it preselects that file.
            Dim lastFilePath = GetRegistry(サブキー区分.CurrentUser_Staff, "シナリオ印刷", "")
            dialog.Multiselect = False
            If lastFilePath = "" OrElse Not File.Exists(lastFilePath) Then
                dialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Else
                dialog.FileName = lastFilePath
            End If
            dialog.Filter = "pptx files (*.pptx)|*.pptx|ppt files (*.ppt)|*.ppt|All files (*.*)|*.*"
            'ダイアログボックスを表示する
            If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                SetRegistry(サブキー区分.CurrentUser_Staff, "シナリオ印刷", dialog.FileName)
                'パワーポイントブックを開く
                pointApp1.Presentations.Open(dialog.FileName, , , True)
                Dim msgForm = New WaitingForm
                msgForm.msg.Text = "シナリオをWord形式で出力しています"
                msgForm.Show()
                msgForm.Refresh()
                'ワードアプリケーションオブジェクト取得
                Dim obj1 As New Microsoft.Office.Interop.Word.Application
                Try
                '【_Documentクラスからのオブジェクト作成】
                'ドキュメントの作成
                Dim WordDoc As Microsoft.Office.Interop.Word.Document = obj1.Documents.Add()
                Dim y = 0
                For Each s As Microsoft.Office.Interop.PowerPoint.Slide In pointApp1.ActivePresentation.Slides
                    y += 1
                    ' Margins are in points: 72 is one inch at top and bottom, and 54 is three
                    ' quarters of an inch at the sides. The same values are applied on every pass.
                    obj1.Selection.PageSetup.TopMargin = 72.0F
                    obj1.Selection.PageSetup.BottomMargin = 72.0F
                    obj1.Selection.PageSetup.RightMargin = 54.0F
                    obj1.Selection.PageSetup.LeftMargin = 54.0F
                    '文字を挿入します
                    obj1.Selection.InsertAfter("スライド：" & s.NotesPage(1).Shapes(3).TextFrame.TextRange.Text)
                    ' Selecting the last paragraph after InsertAfter makes the font settings below
                    ' apply to the heading just added.
                    obj1.ActiveDocument.Paragraphs(obj1.ActiveDocument.Paragraphs.Count).Range.Select()
                    obj1.Selection.Font.Name = "ＭＳ Ｐゴシック"
                    obj1.Selection.Font.Size = 12
                    obj1.Selection.Font.Bold = True
                    obj1.Selection.Font.Underline = Microsoft.Office.Interop.Word.WdUnderline.wdUnderlineSingle
                    ' A new paragraph is started and selected, then bold and underline are turned
                    ' off so the body text does not take the heading's style.
                    obj1.Selection.InsertParagraphAfter()
                    obj1.ActiveDocument.Paragraphs(obj1.ActiveDocument.Paragraphs.Count).Range.Select()
                    obj1.Selection.Font.Size = 12
                    obj1.Selection.Font.Bold = False
                    obj1.Selection.Font.Underline = Microsoft.Office.Interop.Word.WdUnderline.wdUnderlineNone
                    obj1.Selection.InsertAfter(s.NotesPage(1).Shapes(2).TextFrame.TextRange.Text)
                    obj1.ActiveDocument.Paragraphs(obj1.ActiveDocument.Paragraphs.Count).Range.Select()
                    obj1.Selection.Font.Size = 12
                    obj1.Selection.Font.Bold = False
                    obj1.Selection.Font.Underline = Microsoft.Office.Interop.Word.WdUnderline.wdUnderlineNone
                    ' Ending each slide with a paragraph mark means the next slide's heading
                    ' starts on its own line.
                    obj1.Selection.InsertParagraphAfter()
                Next

                ' Spacing is reset once over the whole document after all slides are in, giving
                ' single-spaced paragraphs with no gaps between them.
                WordDoc.Range().ParagraphFormat.SpaceAfterAuto = 0
                WordDoc.Range().ParagraphFormat.SpaceBeforeAuto = 0
                WordDoc.Range().ParagraphFormat.SpaceBefore = 0
                WordDoc.Range().ParagraphFormat.SpaceAfter = 0
                WordDoc.Range().ParagraphFormat.LineSpacingRule = Microsoft.Office.Interop.Word.WdLineSpacing.wdLineSpaceSingle
                ' The header shows the presentation's file name, right-aligned, and the footer
                ' gets centred page numbers.
                WordDoc.Sections(1).Headers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = pointApp1.ActivePresentation.Name
                WordDoc.Sections(1).Headers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Font.Name = "ＭＳ Ｐゴシック"
                WordDoc.Sections(1).Headers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphRight
                WordDoc.Sections(1).Footers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add()
                WordDoc.Sections(1).Footers(Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers(1).Alignment = Microsoft.Office.Interop.Word.WdPageNumberAlignment.wdAlignPageNumberCenter
                Catch
                    msgForm.Close()
                    obj1.Quit(Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)
                    Throw
                End Try
                msgForm.Close()
                obj1.Visible = True

                ' OpusApp is passed as the window class of Word, so the Word window is brought
                ' forward before the message box appears.
                API.ウィンドウをアクティブにする("OpusApp")
                MsgBox("シナリオをWordに出力しました", MsgBoxStyle.SystemModal, "出力しました")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal, Nothing)
        Finally
            ' Only PowerPoint is quit here. On success Word is left running for the user.
            pointApp1.Quit()
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both menu items. The flag takes the Checked state of whichever item
    ''' raised the click.
    ''' </summary>
    Private Sub menuOffice起動チェックを無効にする_Click(sender As System.Object, e As System.EventArgs) Handles menuOffice起動チェックを無効にする.Click, menuOffice起動チェックを無効にする_staff.Click
        Dim menu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Office起動チェックを無効にする = menu.Checked
    End Sub

    ''' <summary>
    ''' Asks whether to combine the output before asking for a folder. It then writes the selected
    ''' products either to one ProductsInfo.txt or to one text file per product, named after the
    ''' product name.
    ''' </summary>
    Private Sub menu製品情報出力_Click(sender As System.Object, e As System.EventArgs) Handles menu製品情報出力.Click
        Dim is一つのファイルにまとめて出力 As Boolean = False
        If MsgBox("一つのファイルにまとめますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then is一つのファイルにまとめて出力 = True
        Dim dlg = New FolderBrowserDialog
        dlg.ShowNewFolderButton = True
        dlg.RootFolder = Environment.SpecialFolder.MyDocuments
        dlg.Description = "出力先のフォルダを指定してください"
        '最後に指定されたフォルダ
        Dim lastFolder As String = GetRegistry(サブキー区分.CurrentUser_Staff, "ProductInfoExportFolder", "")
        ' Dir with the Directory attribute returns a non-empty result only when the folder exists.
        ' Only then is it preselected and shown in the description.
        If lastFolder <> "" AndAlso Dir(lastFolder, FileAttribute.Directory) <> "" Then
            dlg.SelectedPath = lastFolder
            dlg.Description &= vbCrLf & lastFolder
        End If
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SetRegistry(サブキー区分.CurrentUser_Staff, "ProductInfoExportFolder", dlg.SelectedPath)
            Dim 製品情報コレクション = New frm_スタートメニュー.製品情報c
            Dim s製品情報 As frm_スタートメニュー.製品情報
            Dim 製品情報文字列 As String = ""
            Dim リスト = New リストSelecter
            リスト.listリスト.MultiSelect = True
            リスト.listリスト.Columns.Clear()
            リスト.listリスト.Columns.Add("製品ID", 60, HorizontalAlignment.Left)
            リスト.listリスト.Columns.Add("製品名", 240, HorizontalAlignment.Left)
            リスト.lblMsg.Text = "認証する製品IDを選択してください（複数選択可）"
            For Each s製品情報 In 製品情報コレクション
                Dim listitem As New ListViewItem(s製品情報.製品ID)
                Dim subitem As New ListViewItem.ListViewSubItem(listitem, s製品情報.製品名)
                listitem.SubItems.Add(subitem)
                リスト.listリスト.Items.Add(listitem)
            Next
            If リスト.ShowDialog() = DialogResult.OK Then
                Dim item As ListViewItem
                For Each item In リスト.listリスト.SelectedItems
                    ' The lookup key is the item's Text, which holds 製品ID as set when the list was
                    ' filled.
                    s製品情報 = 製品情報コレクション.FindBy製品ID(item.Text)
                    If is一つのファイルにまとめて出力 = True Then
                        ' Entries are separated by a blank line. For example, products A and B
                        ' give "A", an empty line, then "B".
                        If 製品情報文字列 <> "" Then
                            製品情報文字列 &= vbCrLf & vbCrLf
                        End If
                        製品情報文字列 &= s製品情報.製品情報文字列
                    Else
                        CommonCode.テキストファイルに書き込み(s製品情報.製品情報文字列, dlg.SelectedPath & "\" & s製品情報.製品名 & ".txt")
                    End If
                Next
                If is一つのファイルにまとめて出力 = True Then
                    CommonCode.テキストファイルに書き込み(製品情報文字列, dlg.SelectedPath & "\" & "ProductsInfo.txt")
                End If
                MsgBox("商品情報を出力しました", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub pnHirakegoma_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles pnHirakegoma.MouseDown
        ' Acts only on a right-button double click. After Hirakegoma closes, the application exits
        ' and restarts.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.Clicks = 2 Then
            Dim frm As New Hirakegoma()
            frm.ShowDialog()
            Application.Exit()
            Application.Restart()
        End If
    End Sub

    ''' <summary>
    ''' Opened modeless, owned by this form and kept on top, so the start menu stays usable.
    ''' </summary>
    Private Sub menuナレロー色設定_Click(sender As System.Object, e As System.EventArgs) Handles menuナレロー色設定.Click
        Dim ナレロー色設定MOD = New ナレロー色設定
        ナレロー色設定MOD.Owner = Me
        ナレロー色設定MOD.TopMost = True
        ナレロー色設定MOD.Show()
    End Sub

    ''' <summary>
    ''' The shared flag is set before the list is redrawn, so the redraw sees the new value.
    ''' </summary>
    Private Sub menuすべての科目を表示_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles menuすべての科目を表示.CheckedChanged
        すべての科目を表示_スタッフ専用 = menuすべての科目を表示.Checked
        リスト再描画()
    End Sub

    Private Sub menu開発環境バックアップ_Click(sender As System.Object, e As System.EventArgs) Handles menu開発環境バックアップ.Click
        ' Backup is allowed only in the development environment. Elsewhere the handler stops after
        ' the message.
        If Not IsDevelopment Then
            MsgBox("開発環境でなければBuildEventは実行できません", MsgBoxStyle.Information, "DalrorioBuildEvent")
            Return
        End If
        Dim frmBackupCondition As New DevBackupConditions()
        frmBackupCondition.Owner = Me
        If frmBackupCondition.ShowDialog() <> DialogResult.OK Then Return
        ' Application.Exit returns after asking the forms to close, so Shutdown still runs and
        ' powers off the machine when 終了 is checked.
        If frmBackupCondition.ck終了.Checked Then
            Application.Exit()
            Shutdown()
        End If
    End Sub

    Private Sub menuフルバックアップ_Click(sender As System.Object, e As System.EventArgs) Handles menuフルバックアップ.Click
        If Not IsDevelopment Then
            MsgBox("開発環境でなければBuildEventは実行できません", MsgBoxStyle.Information, "DalrorioBuildEvent")
            Return
        End If
        Dim frmFullbakup As New FullBakup()
        frmFullbakup.Owner = Me
        If frmFullbakup.ShowDialog() <> DialogResult.OK Then Return
        If frmFullbakup.ck終了.Checked Then
            Application.Exit()
            Shutdown()
        End If
    End Sub

    ''' <summary>
    ''' Adds the shutdown privilege to the locator's security and connects to the local machine
    ''' ("."). It then calls Shutdown on each Win32_OperatingSystem instance the query returns.
    ''' </summary>
    Private Sub Shutdown()
        Dim objWMIService As SWbemLocator
        Dim MySet As SWbemObjectSet
        Dim ob As SWbemObject
        objWMIService = New SWbemLocator

        Dim objSec As SWbemSecurity
        objSec = objWMIService.Security_
        ' The privilege has to be on the locator before ConnectServer so that the connection
        ' carries it. Without it, WMI refuses the Shutdown call.
        objSec.Privileges.Add(WbemPrivilegeEnum.wbemPrivilegeShutdown)
        Dim objService As Object = _
            objWMIService.ConnectServer(".", , "", "", , , 0, Nothing)
        MySet = objService.ExecQuery("Select * From Win32_OperatingSystem")
        For Each ob In MySet
            ob.Shutdown()
        Next
        MySet = Nothing
        ob = Nothing
        objService = Nothing
        objWMIService = Nothing
    End Sub

    ''' <summary>
    ''' Splits the comma-joined settings and looks for an exact, case-sensitive match of a whole
    ''' entry. For example, settings "1.A,2.B" give True for "2.B" and False for "2.b" or "2".
    ''' </summary>
    Private Function SettingsChecked(settings As String, item As String) As Boolean
        Dim list = settings.Split(",")
        For Each per As String In list
            If per = item Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' m_MyDialogResult is set to ナレロー再起動 before Close, so the restart result is in place when the
    ''' form closes with the new mode flag.
    ''' </summary>
    Private Sub menu問題募集科目開発モード_Click(sender As System.Object, e As System.EventArgs) Handles menu問題募集科目開発モード.Click
        問題募集科目開発モード = menu問題募集科目開発モード.Checked
        m_MyDialogResult = DialogResult区分.ナレロー再起動
        Me.Close()
    End Sub


    Private Sub menu共有科目ツール_Click(sender As System.Object, e As System.EventArgs) Handles menu共有科目ツール.Click
        Dim frm = New 共有科目ツール(False)
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' When the mode is off and the user agrees, the mode is turned on and the form closes with the
    ''' restart result. When the user declines, the tool still opens with True.
    ''' </summary>
    Private Sub menu共有科目ツール_スタッフ専用_Click(sender As System.Object, e As System.EventArgs) Handles menu共有科目ツール_スタッフ専用.Click
        If Not 共有科目開発モード Then
            If MsgBox("共有科目開発モードが無効になっています。" & vbCrLf & "共有科目開発モードを有効にしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                共有科目開発モード = True
                m_MyDialogResult = DialogResult区分.ナレロー再起動
                Me.Close()
            Else
                Dim frm = New 共有科目ツール(True)
                frm.ShowDialog()
            End If
        Else
            Dim frm = New 共有科目ツール(True)
            frm.ShowDialog()
        End If
    End Sub

    Private Sub menu共有科目開発モード_Click(sender As System.Object, e As System.EventArgs) Handles menu共有科目開発モード.Click
        共有科目開発モード = menu共有科目開発モード.Checked
        m_MyDialogResult = DialogResult区分.ナレロー再起動
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a one-entry course dictionary and a school ID/name pair from psApp. It leaves without
    ''' opening the tool when the log display mode is 表示しない.
    ''' </summary>
    Private Sub menuCAL習熟度分析ツール_Click(sender As System.Object, e As System.EventArgs) Handles menuCAL習熟度分析ツール.Click
        Dim listコース As New Dictionary(Of Integer, String)
        listコース.Add(psApp.コース.コースID, psApp.コース.コース名)
        Dim kvpScoolID As New KeyValuePair(Of String, String)(psApp.スクール.スクールID, psApp.スクール.スクール名)
        Dim i As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If i = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        Dim frm = New CAL習熟度分析ツール(CATManager.Invoker区分.スタートメニュー_管理者, i, "50001", Dalrorio.科目c.科目ID_CAL, listコース, kvpScoolID)
        frm.ShowDialog()
    End Sub

End Class
