' Menu handlers of the index form that export the current subject's questions (a Word guide, Excel
' sheets, a learning-items XML file and a CSV of the list), reset learning data, and rebuild the
' question list. Each export walks the subject's questions and skips those marked 出題しない. The XML
' written by the LearningItems builder is the same file 仮リスト形成 reads back when the subject is a
' dummy subject. Every list rebuild runs リスト列設定 first, which clears the view and opens
' BeginUpdate, then fills rows, then リストのグループ設定, which closes it with EndUpdate, so that order
' must be kept.
Imports Microsoft.Office.Interop

Partial Public Class frm_Index
    Inherits System.Windows.Forms.Form

    Private Property 応募スクール表示 As Boolean
    Private Property スクールc As psService.スクール()

    ''' <summary>
    ''' Builds one Word document of instruction guides, one block per question sorted by 出題順. Each
    ''' block has an underlined heading and then every instruction file whose name carries that
    ''' question's ID. Whole-document spacing, the header and the footer are set once at the end.
    ''' </summary>
    Private Sub menu指導書の印刷_Click(sender As System.Object, e As System.EventArgs) Handles menu指導書の印刷.Click
        '--------------------------------------------------------------------------------
        'メニューオプション
        '--------------------------------------------------------------------------------
        Dim msg = GetResourceString("r161116174627066", "IxleTia.LocalizeResourceString") _
         & vbNewLine & GetResourceString("r161116174656321", "IxleTia.LocalizeResourceString")

        ' Yes prints only sticky-noted questions and No prints all of them; Cancel or closing the
        ' box falls through to Exit Sub before anything is created.
        Dim result As MsgBoxResult = MsgBox(msg, vbYesNoCancel)

        Dim ふせんを出力する As Boolean
        If result = MsgBoxResult.Yes Then
            ふせんを出力する = True
        ElseIf result = MsgBoxResult.No Then
            ふせんを出力する = False
        Else
            Exit Sub
        End If

        Dim WaitingForm As WaitingForm
        Dim ApplicationName As Word.Application
        Dim DocumentName As Word.Document
        Dim Document As Word.Document
        Dim range1, range2

        '(1)出力データの作成
        Dim dt As New DataTable
        ' Rows below address these columns by the literal names 問題ID and 出題順, so these resource
        ' texts must resolve to exactly those names.
        dt.Columns.Add(New DataColumn(GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString"), GetType(Integer)))
        dt.Columns.Add(New DataColumn(GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString"), GetType(Integer)))

        ' Questions marked 出題しない are left out in both modes; the sticky-note test only narrows the
        ' rest further.
        For Each problem As 問題 In Dalrorio.問題ALLc
            If problem.出題しない = True Then Continue For

            If ふせんを出力する = True Then
                If problem.ふせん Then
                    Dim dr As DataRow = dt.NewRow()
                    dr.Item("問題ID") = problem.問題ID
                    dr.Item("出題順") = problem.出題順
                    dt.Rows.Add(dr)
                End If
            Else
                Dim dr As DataRow = dt.NewRow()
                dr.Item("問題ID") = problem.問題ID
                dr.Item("出題順") = problem.出題順
                dt.Rows.Add(dr)
            End If

        Next

        ' Sorting goes through the DataView, and the loop below walks dv.ToTable(), which holds
        ' the rows in sorted order. For example, orders 3, 1, 2 are printed as 1, 2, 3.
        Dim dv As DataView
        dv = dt.DefaultView
        dv.Sort = GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString")

        ' Checked after filtering, so choosing Yes with no sticky notes ends here with a message
        ' and Word is never started.
        If dt.Rows.Count = 0 Then
            MsgBox(GetResourceString("r161116140028541", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
            Exit Sub
        End If

        WaitingForm = New WaitingForm
        WaitingForm.msg.Text = GetResourceString("r161117052004658", "IxleTia.LocalizeResourceString") & "："
        WaitingForm.Show()
        WaitingForm.Refresh()

        ' Starts a new Word instance, hidden until the end, with one blank document that receives
        ' every block.
        ApplicationName = New Word.Application
        Document = ApplicationName.Documents.Add


        ' Counts processed rows so the page-break test below can recognise the last one.
        Dim counter As Integer = 0
        For Each dr As DataRow In dv.ToTable().Rows
            WaitingForm.msg.Text = GetResourceString("r161117052004658", "IxleTia.LocalizeResourceString") & "：" & dr.Item("問題ID")
            WaitingForm.Refresh()

            counter = counter + 1

            Dim problemID = CInt(dr.Item("問題ID"))
            ' The table rows carry only the ID and the order, so the question is looked up again
            ' to get its content.
            Dim 問題 = Dalrorio.問題ALLc.FindBy問題ID(problemID)

            '----------------------------------------------
            '学習内容（題名）に空白行を挿入し、マージン余白を設定
            '----------------------------------------------
            Document.ActiveWindow.Selection.PageSetup.TopMargin = 72
            Document.ActiveWindow.Selection.PageSetup.BottomMargin = 72
            Document.ActiveWindow.Selection.PageSetup.RightMargin = 54
            Document.ActiveWindow.Selection.PageSetup.LeftMargin = 54
            '----------------------------------------------
            Document.ActiveWindow.Selection.InsertAfter(問題.学習内容 + " (" + GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & "：" & 問題.問題ID & ")")
            ' Selecting the last paragraph targets the heading just inserted, so the formatting
            ' below applies only to it.
            ApplicationName.ActiveDocument.Paragraphs(ApplicationName.ActiveDocument.Paragraphs.Count).Range.Select()
            ' The font name is changed only for the default culture; other cultures keep the
            ' document font.
            If Dalrorio.現在のカルチャ区分 = カルチャ区分.既定値 Then
                Document.ActiveWindow.Selection.Font.Name = "ＭＳ Ｐゴシック"
            End If
            Document.ActiveWindow.Selection.Font.Size = 14
            Document.ActiveWindow.Selection.Font.Bold = True
            Document.ActiveWindow.Selection.Font.Underline = Word.WdUnderline.wdUnderlineSingle
            ' A new paragraph is selected and reset to 10 pt plain text, so the pasted body does
            ' not inherit the heading style.
            Document.ActiveWindow.Selection.InsertParagraphAfter()
            ApplicationName.ActiveDocument.Paragraphs(ApplicationName.ActiveDocument.Paragraphs.Count).Range.Select()
            Document.ActiveWindow.Selection.Font.Size = 10
            Document.ActiveWindow.Selection.Font.Bold = 0
            Document.ActiveWindow.Selection.Font.Underline = Word.WdUnderline.wdUnderlineNone

            '----------------------------------------------
            '指導書のコピー
            '----------------------------------------------
            Dim instructionFiles As String() = _
                IO.Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.Instruction, ""), _
                Dalrorio.科目.搭載されている指導書の科目ID & ".*")
            ' Candidates are all files in the Instruction folder named with the loaded guide's
            ' subject ID followed by a dot.
            For Each instructionFile As String In instructionFiles
                Dim FileName = IO.Path.GetFileNameWithoutExtension(instructionFile)
                ' Example: X.12.a.Intro.docx becomes X.12.a.Intro without its extension and splits
                ' into X, 12, a, Intro. The second part (12) is the question ID and the fourth
                ' part (Intro) is the title.
                Dim FileNameExtensions = FileName.Split(".")
                Dim 問題ID = FileNameExtensions(1)
                ' Files whose second part is not numeric are skipped.
                If IsNumeric(問題ID) Then
                    If CDbl(問題ID) = 問題.問題ID Then
                        '題名挿入
                        Document.ActiveWindow.Selection.InsertParagraphAfter()
                        ' The file's title appears in 【】 at 14 pt bold without underline, which
                        ' sets it apart from the underlined question heading.
                        Document.ActiveWindow.Selection.InsertAfter("【" + FileNameExtensions(3) + "】")
                        ApplicationName.ActiveDocument.Paragraphs(ApplicationName.ActiveDocument.Paragraphs.Count).Range.Select()
                        If Dalrorio.現在のカルチャ区分 = カルチャ区分.既定値 Then
                            Document.ActiveWindow.Selection.Font.Name = "ＭＳ Ｐゴシック"
                        End If
                        Document.ActiveWindow.Selection.Font.Size = 14
                        Document.ActiveWindow.Selection.Font.Bold = True
                        Document.ActiveWindow.Selection.Font.Underline = Word.WdUnderline.wdUnderlineNone
                        Document.ActiveWindow.Selection.InsertParagraphAfter()
                        ApplicationName.ActiveDocument.Paragraphs(ApplicationName.ActiveDocument.Paragraphs.Count).Range.Select()
                        Document.ActiveWindow.Selection.Font.Size = 10
                        Document.ActiveWindow.Selection.Font.Bold = 0
                        Document.ActiveWindow.Selection.Font.Underline = Word.WdUnderline.wdUnderlineNone

                        '本文コピー
                        DocumentName = ApplicationName.Documents.Open(instructionFile, , True)

                        Dim activedoc = DocumentName
                        ' The whole story is copied through the system clipboard, which replaces
                        ' whatever the user had there.
                        Dim firstrange = activedoc.Range(1, 1)
                        firstrange.Select()
                        activedoc.ActiveWindow.Selection.WholeStory()
                        activedoc.ActiveWindow.Selection.Copy()
                        ' Both ends are End − 1, giving an empty range just before the final
                        ' paragraph mark, so the paste appends. For example, End = 500 gives
                        ' Range(499, 499).
                        range1 = Document.Range.End - 1
                        range2 = Document.Range.End - 1
                        Document.Range(range1, range2).Select()
                        Document.ActiveWindow.Selection.Paste()

                        '文書クローズ
                        activedoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                    End If
                End If
            Next

            '最後の指導書以外、ページブレイクを挿入
            If dt.Rows.Count <> counter Then
                ApplicationName.Selection.InsertBreak(Word.WdBreakType.wdPageBreak)
            End If

        Next

        '全行間を再設定
        Document.Range.ParagraphFormat.SpaceAfterAuto = 0
        Document.Range.ParagraphFormat.SpaceBeforeAuto = 0
        Document.Range.ParagraphFormat.SpaceBefore = 0
        Document.Range.ParagraphFormat.SpaceAfter = 0
        Document.Range.ParagraphFormat.LineSpacingRule = Word.WdLineSpacing.wdLineSpaceSingle

        '----------------------------------------------
        'ヘッダーフッター処理
        '----------------------------------------------
        Document.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = Dalrorio.科目.科目マスター.科目名
        Document.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.ParagraphFormat.Alignment = _
            Word.WdParagraphAlignment.wdAlignParagraphRight
        ' Adds page numbers to the primary footer and centres the first page-number entry.
        Document.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add()
        Document.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Item(1).Alignment = Word.WdPageNumberAlignment.wdAlignPageNumberCenter

        WaitingForm.Close()

        '表示を手前に
        ApplicationName.Visible = True
        Call API.ウィンドウをアクティブにする("OpusApp")

        ' SystemModal keeps the completion message above the Word window that was just activated.
        MsgBox(GetResourceString("r161117052535929", "IxleTia.LocalizeResourceString"), MsgBoxStyle.SystemModal)

    End Sub

    ''' <summary>
    ''' Staff worksheet variant: exports only the current subject and puts the subject code in the
    ''' title cell.
    ''' </summary>
    Private Sub menu作業表出力_Click(sender As System.Object, e As System.EventArgs) Handles menu作業表出力スタッフ.Click
        学習内容をExcel形式出力(New String() {Dalrorio.科目.科目ID}, True)
    End Sub

    ''' <summary>
    ''' Same single-subject export, with the title cell holding the name only.
    ''' </summary>
    Private Sub menu学習内容を出力_Click(sender As System.Object, e As System.EventArgs) Handles menu学習内容を出力.Click
        学習内容をExcel形式出力(New String() {Dalrorio.科目.科目ID}, False)
    End Sub

    ''' <summary>
    ''' Shared, so other code can export several subjects at once. With 科目を列に表示する, row 1 holds fixed
    ''' headers and each question fills one row from row 2, carrying its subject ID and name.
    ''' Otherwise A1 holds a title, row 2 holds localized headers and the data starts at row 3.
    ''' </summary>
    Public Shared Sub 学習内容をExcel形式出力(ByVal 科目ID() As String _
                                      , ByVal 科目コードを出力する As Boolean _
                                      , Optional ByVal 科目を列に表示する As Boolean = False)

        ' Created before Try so that the Catch block can test whether Excel has already been
        ' shown.
        Dim aplXls As New Excel.Application
        Dim WaitingForm As WaitingForm = Nothing

        Try

            WaitingForm = New WaitingForm
            WaitingForm.msg.Text = "学習内容をExcel形式で出力しています"

            WaitingForm.Show()
            WaitingForm.Refresh()

            Dim wb = aplXls.Workbooks.Add()
            Dim ws As Excel.Worksheet = aplXls.ActiveSheet
            Dim wsIdx = 1

            If 科目を列に表示する Then
                '--------------------------------------------------------------------------------
                'HEADER部
                '--------------------------------------------------------------------------------
                ws.Cells(1, 1) = "科目ID"
                ws.Cells(1, 2) = "科目名"
                ws.Cells(1, 3) = "問題ID"
                ws.Cells(1, 4) = "学習内容"
                ws.Cells(1, 5) = "問題文"
                Dim WorkLine = 2

                '--------------------------------------------------------------------------------
                '科目リスト部
                '--------------------------------------------------------------------------------
                For Each strSubject In 科目ID

                    Dim subject = Dalrorio.科目c.FindBy科目ID(strSubject)
                    WaitingForm.msg.Text = "学習内容をExcel形式で出力しています" _
                        & vbNewLine & subject.科目マスター.科目名
                    WaitingForm.Refresh()

                    For Each problem As 問題 In subject.問題ALLc
                        If problem.出題しない Then Continue For
                        ws.Cells(WorkLine, 1) = subject.科目ID
                        ws.Cells(WorkLine, 2) = subject.科目マスター.科目名
                        ws.Cells(WorkLine, 3) = problem.問題ID
                        ws.Cells(WorkLine, 4) = problem.学習内容
                        ws.Cells(WorkLine, 5) = problem.問題文
                        WorkLine = WorkLine + 1
                    Next


                Next

                ws.Columns("A:A").EntireColumn.AutoFit()
                ws.Columns("B:B").EntireColumn.AutoFit()
                ws.Columns("D:D").EntireColumn.AutoFit()
                ws.Columns("E:E").EntireColumn.AutoFit()
                ' WorkLine is the next free row, so this range runs one row past the last data
                ' row.
                ws.Rows(1 & ":" & WorkLine).EntireRow.AutoFit()

            Else

                ' The title always uses the current subject (Dalrorio.科目), whatever IDs were
                ' passed in.
                If 科目コードを出力する Then
                    ws.Cells(1, 1) = Dalrorio.科目.科目マスター.科目名 & "(" & Dalrorio.科目.科目ID & ")"
                Else
                    ws.Cells(1, 1) = Dalrorio.科目.科目マスター.科目名
                End If
                ws.Cells(2, 1) = GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString")
                ws.Cells(2, 2) = GetResourceString("r161116135459917", "IxleTia.LocalizeResourceString")
                ws.Cells(2, 3) = GetResourceString("r161116135519759", "IxleTia.LocalizeResourceString")

                Dim WorkLine = 3

                For Each strSubject In 科目ID

                    Dim subject = Dalrorio.科目c.FindBy科目ID(strSubject)

                    For Each problem As 問題 In subject.問題ALLc
                        If problem.出題しない Then Continue For
                        ws.Cells(WorkLine, 1) = problem.問題ID
                        ws.Cells(WorkLine, 2) = problem.学習内容
                        ws.Cells(WorkLine, 3) = problem.問題文
                        WorkLine = WorkLine + 1
                    Next

                    ' Runs after every subject, so the final pass covers all rows written.
                    ws.Columns("B:B").EntireColumn.AutoFit()
                    ws.Columns("C:C").EntireColumn.AutoFit()
                    ws.Rows(1 & ":" & WorkLine).EntireRow.AutoFit()

                Next

            End If

            WaitingForm.Close()

            'Excelアプリを表示
            aplXls.Visible = True

            Call API.ウィンドウをアクティブにする("XLMAIN")

        Catch ex As Exception
            ' On failure the waiting form is closed. A still-hidden Excel is quit with alerts off,
            ' so no save prompt appears; an Excel that is already visible is left open for the
            ' user.
            If WaitingForm IsNot Nothing AndAlso Not WaitingForm.IsDisposed Then WaitingForm.Close()
            If Not aplXls.Visible Then
                aplXls.DisplayAlerts = False
                aplXls.Quit()
            End If
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Writes the current subject's non-suppressed questions and all learning fields to
    ''' LearningItems\&lt;科目ID&gt;.xml, replacing any earlier file.
    ''' </summary>
    Private Sub menuLearningItemsビルダ_Click(sender As System.Object, e As System.EventArgs) Handles menuLearningItemsビルダ.Click

        Dim DataSetLearningItems As New DataSetLearningItems
        Dim problemTable As DataTable = DataSetLearningItems.Tables("問題tbl")
        For Each problem As 問題 In Dalrorio.問題ALLc
            If problem.出題しない = True Then Continue For
            Dim dr As DataRow = problemTable.NewRow()
            dr("問題ID") = problem.問題ID
            dr("学習内容") = problem.学習内容
            dr("学習分野ID") = problem.学習分野ID
            dr("アプリケーション区分") = problem.アプリケーション区分
            dr("アプリケーション区分名") = problem.アプリケーション区分名
            problemTable.Rows.Add(dr)
        Next

        Dim LearningFieldTable As DataTable = DataSetLearningItems.Tables("学習分野tbl")
        For Each LearningField As 学習分野 In Dalrorio.学習分野c
            Dim dr As DataRow = LearningFieldTable.NewRow()
            dr("学習分野ID") = LearningField.学習分野ID
            dr("学習分野") = LearningField.学習分野名
            LearningFieldTable.Rows.Add(dr)
        Next

        DataSetLearningItems.WriteXml(Dalrorio.GetPath(DalrorioPath.LearningItems, "") & "\" & Dalrorio.科目.科目ID & ".xml")

        MsgBox(GetResourceString("r161117052920319", "IxleTia.LocalizeResourceString"), MsgBoxStyle.OkOnly)

    End Sub


    ''' <summary>
    ''' Handles both CSV menu items. The suggested file name follows the pattern
    ''' Index.&lt;科目ID&gt;.csv.&lt;yyyy.MM.dd.HH.mm.ss&gt;.csv on the desktop.
    ''' </summary>
    Private Sub menuCSV出力_Click(sender As System.Object, e As System.EventArgs) Handles menuCSV出力.Click, menuリストをCSV出力.Click
        Dim tmpFile = "Index." & Dalrorio.科目マスター.科目ID & ".csv"

        Dim dlg As New SaveFileDialog()
        dlg.FileName = tmpFile & "." & Format(Now.ToLocalTime, "yyyy.MM.dd.HH.mm.ss") & ".csv"
        dlg.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        dlg.Filter = _
            "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        dlg.FilterIndex = 1
        dlg.Title = "出力先のファイルを選択してください"
        dlg.RestoreDirectory = True
        dlg.OverwritePrompt = True
        dlg.CheckPathExists = True

        If dlg.ShowDialog() = DialogResult.OK Then
            ' The success message appears only after the export call returns; nothing is written
            ' if the dialog is cancelled.
            Call ExportCSVFromListViewItems(myListView, dlg.FileName, Nothing, Nothing, True, Nothing)
            MsgBox(dlg.FileName & vbNewLine & "に出力しました")
        End If

    End Sub


    Private Sub menu学習情報リセット_習熟度_Click(sender As System.Object, e As System.EventArgs) Handles menu学習情報リセット_習熟度.Click
        Dim dataList As New List(Of Integer)
        For Each data As DalrorioCloudService.問題 In Dalrorio.科目.DalrorioCloudQuestionData.問題
            dataList.Add(data.問題ID)
        Next
        ' Deletes the subject's mastery data, then redraws with the mode currently selected in the
        ' combo box so the mastery column refreshes.
        Dalrorio.科目.習熟度c.Delete習熟度()
        リスト再描画(Get学習モードFromコンボボックス())
    End Sub

    Private Sub menu学習情報リセット_ふせん_Click(sender As System.Object, e As System.EventArgs) Handles menu学習情報リセット_ふせん.Click
        ' Turns every sticky note off, and the redraw then shows state image 0 on every row.
        Dalrorio.科目.ふせんc.SetふせんALL(False)
        リスト再描画(Get学習モードFromコンボボックス())
    End Sub

    Private Sub menu学習情報リセット_コメント_Click(sender As System.Object, e As System.EventArgs) Handles menu学習情報リセット_コメント.Click
        ' Deletes all comments, so the comment-mark column becomes empty after the redraw.
        Dalrorio.科目.コメントc.DeleteコメントALL()
        リスト再描画(Get学習モードFromコンボボックス())
    End Sub

    ''' <summary>
    ''' Rebuilds the list for the given mode; dummy subjects get the list read from XML instead.
    ''' </summary>
    Public Sub リスト再描画(ByVal 学習モード区分 As 学習モード区分, Optional ByVal 学習分野ID() As Integer = Nothing)

        ' The list is brought forward first and the label second, so the label stays on top;
        ' リストのグループ設定 decides whether the label is visible.
        myListView.BringToFront()

        lbl問題ありません.BringToFront()

        If Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.ダミー科目 Then
            Call 仮リスト形成()
        Else
            Call リスト形成(学習モード区分)
        End If
        ' When 応募スクール表示 is True, each redraw also runs 応募スクールを表示 after the list is built.
        If 応募スクール表示 Then 応募スクールを表示()

    End Sub

    ''' <summary>
    ''' Builds the run for the mode (問題c, the questions 学習開始 starts on) and lists it: the ID with
    ''' its sticky note (state image), order, mastery, content, learning field and comment mark,
    ''' grouped by learning field.
    ''' </summary>
    Private Sub リスト形成(ByVal 学習モード区分 As 学習モード区分)
        ' The mode is stored on Dalrorio.学習 before Build, so the run built here matches what a
        ' start uses.
        Dalrorio.学習.学習モード = 学習モード区分
        Dalrorio.問題c.Build(学習モード区分)
        リスト列設定()
        For Each P As 問題 In Dalrorio.問題c
            ' With UseItemStyleForSubItems False, the mastery sub-item keeps its own fore and back
            ' colours instead of the row style.
            Dim 新しい行 As New ListViewItem(CStr(P.問題ID))
            新しい行.UseItemStyleForSubItems = False
            新しい行.StateImageIndex = If(P.ふせん, 1, 0)
            新しい行.SubItems(0).Name = "ふせん" 'myListView_MouseClickで使う
            新しい行.SubItems.Add(CStr(P.出題順))
            ' SubItems.Add returns the new sub-item, which is kept here so it can be coloured.
            Dim 習熟度 = 新しい行.SubItems.Add(P.習熟度)
            習熟度.ForeColor = P.習熟度カラー_ForeColor
            習熟度.BackColor = P.習熟度カラー_BackColor
            新しい行.SubItems.Add(P.学習内容)
            新しい行.SubItems.Add(P.学習分野名)
            新しい行.SubItems.Add(If(P.コメント <> "", "*", ""))
            myListView.Items.Add(新しい行)
        Next
        リストのグループ設定()
    End Sub

    ''' <summary>
    ''' The list of a dummy subject, which is not installed: its contents from
    ''' LearningItems\&lt;科目ID&gt;.xml (what the LearningItems builder writes), without learning data.
    ''' </summary>
    Private Sub 仮リスト形成()
        リスト列設定()
        ' Same location the LearningItems builder writes to. If the file is missing, the list
        ' stays empty and the "no questions" label is shown.
        Dim LearningItemsPath As String = GetPath(DalrorioPath.LearningItems, "") & "\" & Dalrorio.科目マスター.科目ID & ".xml"
        If IO.File.Exists(LearningItemsPath) Then
            Dim DataSetLearningItems As New DataSetLearningItems
            DataSetLearningItems.ReadXml(LearningItemsPath)
            Dim 学習分野tbl As DataTable = DataSetLearningItems.Tables("学習分野tbl")
            For Each dr As DataRow In DataSetLearningItems.Tables("問題tbl").Rows
                Dim 新しい行 As New ListViewItem(CStr(dr("問題ID")))
                新しい行.StateImageIndex = 0
                新しい行.SubItems.Add("")
                新しい行.SubItems.Add("")
                新しい行.SubItems.Add(CStr(dr("学習内容")))
                ' A null field ID, or an ID with no match, gives an empty field name, and those
                ' rows all fall into the group named "".
                Dim 学習分野 As DataRow = If(IsDBNull(dr("学習分野ID")), Nothing, 学習分野tbl.Rows.Find(dr("学習分野ID")))
                新しい行.SubItems.Add(If(学習分野 Is Nothing, "", CStr(学習分野("学習分野"))))
                新しい行.SubItems.Add("")
                myListView.Items.Add(新しい行)
            Next
        End If
        リストのグループ設定()
    End Sub

    ''' <summary>
    ''' Clears items, groups and columns and calls BeginUpdate; it must be followed by リストのグループ設定,
    ''' which makes the matching EndUpdate call.
    ''' </summary>
    Private Sub リスト列設定()
        ' The sticky note is drawn from the state images (0 Off, 1 On) instead of check boxes.
        myListView.CheckBoxes = False
        myListView.StateImageList = ImageList1
        myListView.BeginUpdate()
        myListView.Items.Clear()
        myListView.Groups.Clear()
        myListView.Columns.Clear()
        ' Column order is ID, order, mastery, content, learning field and comment mark. The
        ' learning-field column has width 0, so it is hidden but still holds the text used for
        ' grouping.
        myListView.Columns.Add(GetResourceString("r161117054319714", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Left)
        myListView.Columns.Add(GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString"), 50, HorizontalAlignment.Right)
        myListView.Columns.Add(GetResourceString("r161117054347407", "IxleTia.LocalizeResourceString"), 50, HorizontalAlignment.Center)
        myListView.Columns.Add(GetResourceString("r161116135459917", "IxleTia.LocalizeResourceString"), 300, HorizontalAlignment.Left)
        myListView.Columns.Add(GetResourceString("r161117054555625", "IxleTia.LocalizeResourceString"), 0, HorizontalAlignment.Left)
        myListView.Columns.Add(GetResourceString("r161117054635094", "IxleTia.LocalizeResourceString"), 60, HorizontalAlignment.Center)
    End Sub

    ''' <summary>Groups the rows by learning field (column 4) and shows the "no questions" label when empty.</summary>
    Private Sub リストのグループ設定()
        ' Column 4 is the hidden learning-field column.
        groupColumn = 4
        ' Groups are displayed only when isRunningXPOrLater is True, but they are assigned either
        ' way.
        myListView.ShowGroups = isRunningXPOrLater
        For Each lvi As ListViewItem In myListView.Items
            Dim groupName As String = lvi.SubItems(groupColumn).Text
            ' The collection's string indexer gives Nothing for an unknown key, so each field name
            ' creates its group once. Its first row fixes the group's position.
            Dim group As ListViewGroup = myListView.Groups(groupName)
            If group Is Nothing Then group = myListView.Groups.Add(groupName, groupName)
            lvi.Group = group
        Next
        ' Closes the BeginUpdate opened in リスト列設定.
        myListView.EndUpdate()
        lbl問題ありません.Visible = (myListView.Items.Count = 0)
    End Sub


End Class
