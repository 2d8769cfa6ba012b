' Handles a menu command that gathers the explanation files for the current subject's questions
' into one new Word document and saves it as a .docx file. A settings dialog chooses whether only
' flagged questions are included and which kinds of content are copied, and a save dialog then
' picks the output path. The qualifying questions are collected in a DataTable and sorted by their
' order column. Each question gets a heading, followed by its matching explanation files, which
' are opened read-only in the same Word instance, copied through the clipboard and pasted at the
' end of the output. Word is driven through the active document's selection, so the output
' document must be active whenever text is inserted or formatted, and Word is quit in the Finally
' block whether or not saving succeeded.
Imports Ionic.Zip 'Zipファイルの圧縮・解凍をするため
Imports Dalrorio
Imports System.IO
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob
Imports Microsoft.WindowsAzure.Storage.Auth
Imports Microsoft.WindowsAzure.Storage.File
Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.SqlClient


Partial Public Class frm_Index
    Inherits System.Windows.Forms.Form

    Private Sub menu解説の印刷_Click(sender As Object, e As EventArgs) Handles menu解説の印刷.Click
        ' The settings form stays referenced after it closes, because its radio buttons and
        ' content checklist are read again for every question and every file below.
        Dim f As New 解説印刷の設定
        If f.ShowDialog = DialogResult.OK Then
            '保存場所を選択する
            Dim sfd As New SaveFileDialog
            sfd.FileName = Dalrorio.科目.科目マスター.科目名 & "." & CommonCode.GetResourceString("r161116175449611", "IxleTia.LocalizeResourceString") & ".docx"
            sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ' The filter lists .docx first and all files second; FilterIndex is 1-based, so 1
            ' preselects .docx.
            sfd.Filter = CommonCode.GetResourceString("r161116175618996", "IxleTia.LocalizeResourceString") & "(*.docx)|*.docx|" & CommonCode.GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*"
            sfd.FilterIndex = 1
            sfd.Title = "保存先のファイルを選択してください"
            sfd.RestoreDirectory = True
            sfd.OverwritePrompt = True
            sfd.CheckPathExists = True
            If sfd.ShowDialog() = DialogResult.OK Then
                Dim f_flag As Boolean = f.rbふせんの付いた問題.Checked 'ふせんの付いた問題のみを出力するかを表す boolean
                Dim data As 問題

                ' Two integer columns, the question ID and the order, whose names come from
                ' resource strings. The same resource keys are used again to read the values back,
                ' so the keys must stay in step.
                Dim dt = New DataTable
                dt.Columns.Add(New DataColumn(CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString"), GetType(Integer)))
                dt.Columns.Add(New DataColumn(CommonCode.GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString"), GetType(Integer)))
                ' Questions marked 出題しない are always skipped. When f_flag is set, only questions
                ' whose ふせん flag is on are added.
                For Each data In Dalrorio.問題ALLc
                    If data.出題しない = False Then
                        If f_flag Then
                            If data.ふせん Then
                                Dim row As DataRow
                                row = dt.NewRow
                                row(CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString")) = data.問題ID
                                row(CommonCode.GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString")) = data.出題順
                                dt.Rows.Add(row)
                            End If
                        Else
                            Dim row As DataRow
                            row = dt.NewRow
                            row(CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString")) = data.問題ID
                            row(CommonCode.GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString")) = data.出題順
                            dt.Rows.Add(row)
                        End If
                    End If
                Next
                Dim dv As DataView = dt.DefaultView
                ' The view sorts ascending by the order column, and dv.ToTable below hands the
                ' rows out in that order. dt itself keeps insertion order and is only used for
                ' counts.
                dv.Sort = CommonCode.GetResourceString("r161116175835676", "IxleTia.LocalizeResourceString")

                If dt.Rows.Count = 0 Then
                    MsgBox(CommonCode.GetResourceString("r161116140028541", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
                Else
                    Dim dialog As New WaitingForm
                    dialog.msg.Text = CommonCode.GetResourceString("r161116180128361", "IxleTia.LocalizeResourceString") + "："
                    dialog.Show()
                    dialog.Refresh()
                    Dim w As New Word.Application
                    Try
                    Dim WOC As Word.Documents = w.Documents
                    Dim WoD As Word.Document = WOC.Add
                    ' cnt counts the questions already processed. It drives the progress text and
                    ' decides whether a page break follows the current question.
                    Dim cnt As Integer = 0
                    Dim row1 As DataRow
                    For Each row1 In dv.ToTable.Rows
                        dialog.msg.Text = CommonCode.GetResourceString("r161116180128361", "IxleTia.LocalizeResourceString") + "：" & row1(CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString"))
                        dialog.Refresh()
                        cnt = cnt + 1
                        Dim a問題ID As Integer = CInt(row1(CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString")))
                        ' The ID from the sorted row is looked up again in the full question
                        ' collection, so the heading and the file match use that question object.
                        Dim data1 = Dalrorio.問題ALLc.FindBy問題ID(a問題ID)
                        'ページ構成の設定
                        With WoD.ActiveWindow.Selection.PageSetup
                            .TopMargin = 72 'ポイント単位のため、2.54㎝となる
                            .BottomMargin = 72 'ポイント単位のため、2.54㎝となる
                            ' Margins are in points, so 54 gives 1.905 cm on the left and right,
                            ' against 2.54 cm top and bottom.
                            .RightMargin = 54
                            .LeftMargin = 54
                        End With
                        'メインコンテンツの作成
                        WoD.ActiveWindow.Selection.InsertAfter(data1.学習内容 + " (" + CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") + "：" + CStr(data1.問題ID) + ")")
                        w.ActiveDocument.Paragraphs(w.ActiveDocument.Paragraphs.Count).Range.Select() '段落を選択
                        With WoD.ActiveWindow.Selection.Font '選択した項目の設定を変更する
                            .Name = "ＭＳ Ｐゴシック"
                            .Size = 14
                            .Bold = True
                            .Underline = Word.WdUnderline.wdUnderlineSingle
                        End With
                        WoD.ActiveWindow.Selection.InsertParagraphAfter() ' カーソルがある場所から段落を追加する

                        ' The new empty last paragraph is reset to 10 pt, not bold and not
                        ' underlined, so the text that follows does not inherit the heading style.
                        w.ActiveDocument.Paragraphs(w.ActiveDocument.Paragraphs.Count).Range.Select() '段落を選択
                        With WoD.ActiveWindow.Selection.Font '選択した項目の設定を変更する
                            .Size = 10
                            .Bold = 0
                            .Underline = Word.WdUnderline.wdUnderlineNone
                        End With
                        '対応する解説ファイルを検索し見つかった場合はコピーし貼り付ける
                        Dim search = Directory.GetFiles(GetPath(DalrorioPath.Guide, ""), Dalrorio.科目.科目ID + ".*")
                        For Each file In search
                            Dim file_name As String = Path.GetFileNameWithoutExtension(file)
                            Dim twod As Word.Document = Nothing
                            Try
                                ' The file name is read as dot-separated parts: part 1 is the
                                ' question ID and part 3 is the content label. For example,
                                ' "K1.012.x.Guide" gives "012" and "Guide". A name with fewer than
                                ' four parts throws here, and the Catch skips that file.
                                Dim s As String = file_name.Split(".")(1)  '問題ID文字列
                                Dim s_content As String = file_name.Split(".")(3)  '内容文字列

                                ' The ID is compared numerically, so "012" matches question 12.
                                ' IsNumeric keeps CDbl from throwing on a non-numeric part.
                                If IsNumeric(s) AndAlso CDbl(s) = data1.問題ID Then    '問題IDと説明ファイル名の問題IDが一致した場合
                                    Dim selectinfo As New List(Of String) '対象のコンテンツを格納するためのリスト
                                    'チェックされたコンテンツ名のリストを作る
                                    If f.rbすべてのコンテンツ.Checked Then
                                        For Each item As String In f.cklコンテンツリスト.Items
                                            selectinfo.Add(item)
                                        Next
                                    Else
                                        For Each item As String In f.cklコンテンツリスト.CheckedItems
                                            selectinfo.Add(item)
                                        Next
                                    End If

                                    Dim exist_flag As Boolean = False  '指定の種類のコンテンツか否か
                                    For Each content_name In selectinfo
                                        ' Like is a prefix match: a label matches when it starts
                                        ' with a selected content name. Any wildcard characters in
                                        ' the name are treated as pattern characters. The loop
                                        ' does not stop at the first match.
                                        If s_content Like content_name + "*" Then
                                            exist_flag = True
                                        End If
                                    Next
                                    If exist_flag Then  '指定の種類のコンテンツである
                                        dialog.msg.Text = CommonCode.GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") + "：" + CStr(data1.問題ID) + " " + s_content + vbCrLf
                                        dialog.msg.Text += CStr(cnt) + "/" + CStr(dt.Rows.Count)
                                        dialog.Refresh()
                                        ' These calls use w.Selection rather than WoD's window.
                                        ' They rely on the output document being the active one at
                                        ' this point.
                                        w.Selection.InsertParagraphAfter()
                                        w.Selection.InsertAfter("【" & file_name.Split(".")(3) & "】")
                                        w.ActiveDocument.Paragraphs(w.ActiveDocument.Paragraphs.Count).Range.Select() '段落を選択
                                        With w.Selection.Font '選択した項目の設定を変更する
                                            .Name = "ＭＳ Ｐゴシック"
                                            .Size = 14
                                            .Bold = True
                                            .Underline = Word.WdUnderline.wdUnderlineNone
                                        End With
                                        w.Selection.InsertParagraphAfter()
                                        w.ActiveDocument.Paragraphs(w.ActiveDocument.Paragraphs.Count).Range.Select() '段落を選択
                                        With w.Selection.Font '選択した項目の設定を変更する
                                            .Size = 10
                                            .Bold = 0
                                            .Underline = Word.WdUnderline.wdUnderlineNone
                                        End With
                                        '解説ファイルの開く
                                        Dim at As Word.Document = w.Documents.Open(FileName:=file, ReadOnly:=True)
                                        twod = at
                                        twod.Range(1, 1).Select()
                                        w.Selection.WholeStory() '全選択
                                        ' The copy goes through the system clipboard, so whatever
                                        ' the user had there is replaced.
                                        w.Selection.Copy() 'コピー
                                        Dim dt1 As Word.Document = WoD
                                        ' End - 1 places an empty insertion point just before the
                                        ' output's final paragraph mark, so the pasted content
                                        ' lands at the end of the document.
                                        dt1.Range(dt1.Range.End - 1, dt1.Range.End - 1).Select() '貼り付ける場所の選択
                                        w.Selection.Paste() '貼り付け
                                        twod.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                                    End If
                                End If
                            Catch ex As Exception
                                If twod IsNot Nothing Then
                                    twod.Close(SaveChanges:=Word.WdSaveOptions.wdDoNotSaveChanges)
                                End If
                                ' Reactivating the output document after a failure keeps the later
                                ' selection and ActiveDocument calls aimed at it. The loop then
                                ' carries on with the next file.
                                WoD.Activate()
                            End Try
                        Next
                        ' With three questions, cnt reaches 1 and 2 without equalling the row
                        ' count, so breaks follow the first two questions and none follows the
                        ' last.
                        If dt.Rows.Count <> cnt Then
                            w.Selection.InsertBreak(Word.WdBreakType.wdPageBreak)
                        End If

                    Next

                    ' Spacing is set on the whole range only after all content is in place, so the
                    ' pasted explanations also get zero spacing and single line spacing.
                    WoD.Range.ParagraphFormat.SpaceAfterAuto = 0
                    WoD.Range.ParagraphFormat.SpaceBeforeAuto = 0
                    WoD.Range.ParagraphFormat.SpaceBefore = 0
                    WoD.Range.ParagraphFormat.SpaceAfter = 0
                    WoD.Range.ParagraphFormat.LineSpacingRule = Word.WdLineSpacing.wdLineSpaceSingle


                    ' Only the first section receives the header with the subject name,
                    ' right-aligned, and the centred page numbers in the footer.
                    WoD.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = Dalrorio.科目.科目マスター.科目名
                    WoD.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                    WoD.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add()
                    WoD.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers(1).Alignment = Word.WdPageNumberAlignment.wdAlignPageNumberCenter

                    ' Closing the progress form here disposes it, so the IsDisposed check in
                    ' Finally avoids closing it twice.
                    dialog.Close()

                    ' ActiveDocument is expected to be the output document here, and it is saved
                    ' to the path chosen in the save dialog.
                    w.ActiveDocument.SaveAs2(sfd.FileName)
                    Finally
                    If Not dialog.IsDisposed Then dialog.Close()
                    Dim doc As Word.Documents = w.Documents
                    ' When reached after SaveAs2 the output is already saved, so every open
                    ' document is closed without saving before Word quits.
                    doc.Close(SaveChanges:=0)
                    w.Quit()
                    End Try

                    ' The completion message is reached only when the Try block finishes without
                    ' an exception. Any exception passes on after Finally has quit Word.
                    MsgBox(CommonCode.GetResourceString("r161116181643532", "IxleTia.LocalizeResourceString"), MsgBoxStyle.SystemModal)
                End If


            End If
        End If

    End Sub


End Class
