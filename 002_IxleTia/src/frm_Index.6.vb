' Builds one Word document of answer examples for the open subject. The user chooses whether to
' include only questions with a sticky note (ふせん). The matching question IDs are then collected
' and sorted. For each question not marked 出題しない, a heading line is written and every guide file
' whose name carries that question's ID and a localized marker string is appended. A WaitingForm
' shows progress, and formatting plus a subject-name header are applied at the end.
Imports Word = Microsoft.Office.Interop.Word
Imports System.IO

Partial Public Class frm_Index

    Private Sub menu解答例出力_Click(sender As System.Object, e As System.EventArgs) Handles menu解答例出力スタッフ.Click

        'すべての問題の解答例を出力するためのスクリプト
        '対象問題は、出題しないのを除く。
        'パラメータで、「ふせんをつけた問題のみを対象とする」
        Dim msg As String = GetResourceString("r161116174627066", "IxleTia.LocalizeResourceString") & vbCrLf & GetResourceString("r161116174656321", "IxleTia.LocalizeResourceString")
        Dim only_husen_flag As Boolean
        ' Yes limits output to questions with a sticky note and No takes every question, while
        ' Cancel or closing the box exits without doing anything.
        Select Case MsgBox(msg, MsgBoxStyle.YesNoCancel)
            Case vbYes
                '「ふせんをつけた問題のみを対象とする
                only_husen_flag = True
            Case vbNo
                '「ふせんをつけた問題のみを対象とする
                only_husen_flag = False
            Case Else
                Exit Sub
        End Select

        '出力する問題IDを今開いている科目の問題をすみずみまで探して配列に入れて、
        'それをソートしてから出力する。

        Dim p As 問題
        Dim arry_idx As Integer

        ' IDs are collected first and then sorted, so output follows ascending question ID instead
        ' of collection order.
        Dim arry問題IDs As New ArrayList

        For Each p In Dalrorio.問題ALLc
            If only_husen_flag = True Then
                If p.ふせん Then
                    arry問題IDs.Add(p.問題ID)
                End If
            Else
                arry問題IDs.Add(p.問題ID)
            End If
        Next

        'ソートする。
        arry問題IDs.Sort()
        ' When no question qualifies, for example Yes was chosen and none has a sticky note, a
        ' message is shown and Word is never started.
        If arry問題IDs.Count = 0 Then
            MsgBox(GetResourceString("r161116140028541", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim waitingForm As New WaitingForm

        waitingForm.msg.Text = GetResourceString("r161116174829908", "IxleTia.LocalizeResourceString") & "："
        waitingForm.Show()
        waitingForm.Refresh()

        'Wordオブジェクトを作成します
        Dim WDobj As Word.Application = Nothing
        ' The Try covers everything from starting Word to formatting, so a failure does not leave
        ' a hidden Word instance behind.
        Try
        WDobj = New Word.Application()
        '新しいWord文書を開きます
        Dim newDoc As Word.Document = WDobj.Documents.Add
        For Each id As Integer In arry問題IDs
            waitingForm.msg.Text = GetResourceString("r161116174829908", "IxleTia.LocalizeResourceString") & "：" & id
            waitingForm.Refresh()
            ' Each ID is looked up again in the same collection, and excluded questions are only
            ' dropped here, so their IDs still appear in the progress message.
            p = Dalrorio.問題ALLc.FindBy問題ID(id)
            If p.出題しない Then
                GoTo neko
            End If

            With newDoc.ActiveWindow.Selection
                .InsertAfter(GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & "：" & p.問題ID & " (" & p.学習内容 & ")")
                .InsertParagraphAfter()
            End With
            'オーソドックス問題以外は出力のスコープ外にしたいために、オーソドックス問題の特徴として
            '「ファイル名に「オーソドックス」の文字列を含む」ことを使う。

            If Dir(GetPath(DalrorioPath.Guide, ""), vbDirectory) = "" Then
                'unbound文書フォルダがない。
                GoTo nyan
            End If
            'arrayにファイル名を収容します。
            Dim filePaths As String() = System.IO.Directory.GetFiles(GetPath(DalrorioPath.Guide, ""), Dalrorio.科目.科目ID & ".*")
            ' Only files named with the subject ID plus a dot in the Guide folder are scanned, and
            ' a missing folder leaves the heading with nothing appended.
            Dim fileName As String

            'ファイル名だけを取り出し、含まれる問題IDが対象問題と一致したら、そのファイルを処理対象とする。
            For Each Path As String In filePaths
                ' Example: "S01.123.sample.docx" becomes "S01.123.sample", and splitting on dots
                ' gives items(1) = "123", which matches question 123 if the name also contains the
                ' marker; a name with no dot gives "" and fails IsNumeric.
                fileName = System.IO.Path.GetFileNameWithoutExtension(Path)
                Dim items = fileName.Split(".")
                Dim id_str As String = If(items.Length > 1, items(1), "")
                If IsNumeric(id_str) Then
                    If CDbl(id_str) = p.問題ID AndAlso fileName Like "*" & GetResourceString("r161116142956816", "IxleTia.LocalizeResourceString") & "*" Then
                        Dim doc As Word.Document
                        ' The source is opened read-only, and its whole text goes through the
                        ' clipboard to the end of the new document just before its final paragraph
                        ' mark (End - 1), followed by a separator line.
                        doc = WDobj.Documents.Open(Path,
            [ReadOnly]:=True)
                        '選択（アクティブ）オブジェクトをコピーします
                        doc.Range(1, 1).Select()
                        doc.ActiveWindow.Selection.WholeStory()
                        doc.ActiveWindow.Selection.Copy()
                        '新しい文書に挿入します
                        newDoc.Range(newDoc.Range.End - 1, newDoc.Range.End - 1).Select()
                        newDoc.ActiveWindow.Selection.Paste()
                        newDoc.ActiveWindow.Selection.InsertAfter(
            "------------------------------------------------------")
                        newDoc.ActiveWindow.Selection.InsertParagraphAfter()
                        '終了します
                        doc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                    End If
                End If
            Next
' Both labels land here, so a missing folder and an excluded question both move on to the next ID.
nyan:
neko:
            arry_idx = arry_idx + 1
        Next

        'フォント等の設定
        newDoc.Range.ParagraphFormat.SpaceAfterAuto = 0
        ' Formatting is applied to the whole document after all pasting, so spacing, colour and
        ' size carried in from the source files are overridden.
        newDoc.Range.ParagraphFormat.SpaceBeforeAuto = 0
        newDoc.Range.ParagraphFormat.SpaceBefore = 0
        newDoc.Range.ParagraphFormat.SpaceAfter = 0
        newDoc.Range.ParagraphFormat.LineSpacingRule = Word.WdLineSpacing.wdLineSpaceSingle
        newDoc.Range.Font.Color = Word.WdColor.wdColorBlack
        newDoc.Range.Font.Size = 12

        ' The first section's primary header receives the subject name, right-aligned.
        newDoc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text =
            Dalrorio.科目.科目マスター.科目名
        newDoc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.
            ParagraphFormat.Alignment =
            Word.WdParagraphAlignment.wdAlignParagraphRight
        Catch
            ' WDobj is still Nothing if Word could not be created, so Quit runs only for an
            ' existing instance before the error is rethrown.
            If WDobj IsNot Nothing Then
                WDobj.Quit(Word.WdSaveOptions.wdDoNotSaveChanges)
            End If
            waitingForm.Close()
            Throw
        End Try

        waitingForm.Close()

        ' Word runs hidden while the document is built and becomes visible only after success; its
        ' "OpusApp" window is then brought to the front.
        WDobj.Visible = True

        ウィンドウをアクティブにする("OpusApp")


    End Sub

End Class
