' Builds one Word document from the entries of myListView and shows it in a new Word instance. A
' checklist dialog picks the sections: index 0 limits output to checked list entries, and indexes
' 1 to 7 each switch on one section type. For each 問題ID the handler writes a heading, optional
' text fields from the 問題 record, and the whole contents of matching files in the Guide folder. It
' then applies page and font formatting to the whole document. Every insertion goes through the
' active window's Selection, so each step depends on where the previous step left that selection.
Imports System.IO
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frm_Index
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checklist indexes read further down (0 to 7) follow the order of the AddRange items
    ''' below, so adding or reordering items shifts every GetItemChecked index in this method.
    ''' </summary>
    Private Sub menu解説解答例出力_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu解説解答例出力スタッフ.Click
        Dim dialog As New チェックボックスリストSelecter
        dialog.CheckedListBox1.Items.AddRange({
                                              GetResourceString("r161116135440379", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135459917", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135519759", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135557842", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135625279", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135649578", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135711673", "IxleTia.LocalizeResourceString"),
                                              GetResourceString("r161116135729830", "IxleTia.LocalizeResourceString")
                                             })

        If dialog.ShowDialog() = DialogResult.OK Then
            ' Index 0 only narrows which entries are used, so checking it alone selects no
            ' content. For example, checking only 0 gives a count of 1 and the method returns,
            ' while checking 0 and 2 carries on.
            If dialog.CheckedListBox1.GetItemChecked(0) AndAlso
                dialog.CheckedListBox1.CheckedItems.Count = 1 Then
                MsgBox(GetResourceString("r161116140028541", "IxleTia.LocalizeResourceString"), MsgBoxStyle.SystemModal)
                Return
            End If

            ' When true, only entries ticked in myListView are exported; otherwise every entry is
            ' exported.
            Dim checkByActive As Boolean = dialog.CheckedListBox1.GetItemChecked(0)

            ' Holds each entry's Text, which the loop below converts implicitly to Integer.
            ' Because that loop is inside the Try, a non-numeric entry goes to the Catch and is
            ' shown as a message.
            Dim aList As New ArrayList
            For Each it As ListViewItem In myListView.Items
                If checkByActive Then
                    If it.Checked Then
                        aList.Add(it.Text)
                    End If
                Else
                    aList.Add(it.Text)
                End If
            Next

            ' Returns before Word is started, so an empty selection never opens a Word instance.
            If (aList.Count = 0) Then
                MsgBox((GetResourceString("r161116140028541", "IxleTia.LocalizeResourceString")), MsgBoxStyle.SystemModal)
                Return
            End If

            ' Word automation blocks the UI thread, so each message change is followed by Refresh
            ' to repaint the waiting form by hand.
            Dim waiting As New WaitingForm
            waiting.msg.Text = GetResourceString("r161116140759994", "IxleTia.LocalizeResourceString") & "："
            waiting.Show()
            waiting.Refresh()


            ' Opens a fresh, hidden Word instance with one blank document. It stays hidden until
            ' the end of the Try, and the Catch uses that to decide whether to quit it.
            Dim App As Word.Application = New Word.Application
            Dim Doc As Word.Document = App.Documents.Add

            Try

                Dim No As Integer

                For Each Current As Integer In aList
                    Dim q As 問題 = Dalrorio.問題ALLc.FindBy問題ID(Current)
                    ' Records marked 出題しない get no output at all, not even the ID heading.
                    If Not q.出題しない Then
                        waiting.msg.Text = GetResourceString("r161116140759994", "IxleTia.LocalizeResourceString") & "：" & q.問題ID
                        waiting.Show()
                        waiting.Refresh()

                        ' InsertAfter extends the selection to include the new text, so each later
                        ' InsertParagraphAfter or InsertAfter appends after everything written so
                        ' far.
                        Doc.ActiveWindow.Selection.InsertAfter("【" & GetResourceString("r161116142206095", "IxleTia.LocalizeResourceString") & "】" & q.問題ID)

                        If dialog.CheckedListBox1.GetItemChecked(1) Then
                            Doc.ActiveWindow.Selection.InsertParagraphAfter()
                            Doc.ActiveWindow.Selection.InsertAfter("【" & GetResourceString("r161116135459917", "IxleTia.LocalizeResourceString") & "】" & q.学習内容)
                        End If
                        If dialog.CheckedListBox1.GetItemChecked(2) Then
                            Doc.ActiveWindow.Selection.InsertParagraphAfter()
                            Doc.ActiveWindow.Selection.InsertAfter("【" & GetResourceString("r161116135519759", "IxleTia.LocalizeResourceString") & "】" & q.問題文)
                        End If

                        ' Dir returns an empty string when the Guide folder is missing, so
                        ' GetFiles is only called on a folder that exists.
                        If Dir(GetPath(DalrorioPath.Guide, ""), FileAttribute.Directory) <> "" Then
                            ' The wildcard is loose. For 問題ID 12 the pattern 科目ID.*12.* also
                            ' matches names whose second part is 112 or x12, so the segment check
                            ' below filters them.
                            Dim paths As String() = Directory.GetFiles(GetPath(DalrorioPath.Guide, ""), Dalrorio.科目.科目ID & ".*" & q.問題ID & ".*")
                            For Each filePath As String In paths
                                Dim fn As String = Path.GetFileNameWithoutExtension(filePath)

                                ' Takes the second dot-separated part of the name without its
                                ' extension. For "S.12.a.b.docx" that part is "12", which matches
                                ' 問題ID 12, while "112" or "x12" are skipped.
                                Dim cn As String = fn.Split(".")(1)
                                If IsNumeric(cn) AndAlso CDbl(cn) = q.問題ID Then
                                    ' The file type comes from resource-string substrings in the
                                    ' name, tested in order, and the first match wins. A name that
                                    ' matches none of them falls to the final Else branch, which
                                    ' is controlled by index 7.
                                    If fn Like "*" & GetResourceString("r161116135557842", "IxleTia.LocalizeResourceString") & "*" Then
                                        If dialog.CheckedListBox1.GetItemChecked(3) Then
                                            ' The source file is opened read-only and closed
                                            ' without saving after its contents are copied, so
                                            ' guide files are never changed.
                                            Dim NewDoc As Word.Document = App.Documents.Open(filePath, ReadOnly:=True)
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            ' The bracketed label is the fourth dot-separated part
                                            ' of the name, for example "b" in "S.12.a.b"; the Else
                                            ' branch uses the third part instead.
                                            Doc.ActiveWindow.Selection.InsertAfter("【" & fn.Split(".")(3) & "】")
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            ' Copies the whole source document through the system
                                            ' clipboard, replacing whatever the clipboard held.
                                            NewDoc.Range(1, 1).Select()
                                            NewDoc.ActiveWindow.Selection.WholeStory()
                                            NewDoc.ActiveWindow.Selection.Copy()

                                            ' Collapses the selection to just before the
                                            ' document's final paragraph mark. The paste then
                                            ' lands at the end instead of replacing the selected
                                            ' heading text; the mark itself can't be deleted,
                                            ' hence End - 1.
                                            Doc.Range(Doc.Range().End - 1, Doc.Range().End - 1).Select()

                                            ' Only this branch adds an empty paragraph before
                                            ' pasting; the other branches paste directly under
                                            ' their label.
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()
                                            Doc.ActiveWindow.Selection.Paste()

                                            NewDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                                        End If
                                    ElseIf fn Like "*" & GetResourceString("r161116142956816", "IxleTia.LocalizeResourceString") & "*" Then
                                        If dialog.CheckedListBox1.GetItemChecked(4) Then
                                            Dim NewDoc As Word.Document = App.Documents.Open(filePath, ReadOnly:=True)
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            Doc.ActiveWindow.Selection.InsertAfter("【" & fn.Split(".")(3) & "】")
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            NewDoc.Range(1, 1).Select()
                                            NewDoc.ActiveWindow.Selection.WholeStory()
                                            NewDoc.ActiveWindow.Selection.Copy()

                                            Doc.Range(Doc.Range().End - 1, Doc.Range().End - 1).Select()

                                            Doc.ActiveWindow.Selection.Paste()

                                            NewDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                                        End If
                                    ElseIf fn Like "*" & GetResourceString("r161116143045495", "IxleTia.LocalizeResourceString") & "*" Then
                                        If dialog.CheckedListBox1.GetItemChecked(5) Then
                                            Dim NewDoc As Word.Document = App.Documents.Open(filePath, ReadOnly:=True)
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            Doc.ActiveWindow.Selection.InsertAfter("【" & fn.Split(".")(3) & "】")
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            NewDoc.Range(1, 1).Select()
                                            NewDoc.ActiveWindow.Selection.WholeStory()
                                            NewDoc.ActiveWindow.Selection.Copy()

                                            Doc.Range(Doc.Range().End - 1, Doc.Range().End - 1).Select()

                                            Doc.ActiveWindow.Selection.Paste()

                                            NewDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                                        End If
                                    ElseIf fn Like "*" & GetResourceString("r161116135711673", "IxleTia.LocalizeResourceString") & "*" Then
                                        If dialog.CheckedListBox1.GetItemChecked(6) Then
                                            Dim NewDoc As Word.Document = App.Documents.Open(filePath, ReadOnly:=True)
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            Doc.ActiveWindow.Selection.InsertAfter("【" & fn.Split(".")(3) & "】")
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            NewDoc.Range(1, 1).Select()
                                            NewDoc.ActiveWindow.Selection.WholeStory()
                                            NewDoc.ActiveWindow.Selection.Copy()

                                            Doc.Range(Doc.Range().End - 1, Doc.Range().End - 1).Select()

                                            Doc.ActiveWindow.Selection.Paste()

                                            NewDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                                        End If
                                    Else
                                        If dialog.CheckedListBox1.GetItemChecked(7) Then
                                            Dim NewDoc As Word.Document = App.Documents.Open(filePath, ReadOnly:=True)
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            Doc.ActiveWindow.Selection.InsertAfter("【" & fn.Split(".")(2) & "】")
                                            Doc.ActiveWindow.Selection.InsertParagraphAfter()

                                            NewDoc.Range(1, 1).Select()
                                            NewDoc.ActiveWindow.Selection.WholeStory()
                                            NewDoc.ActiveWindow.Selection.Copy()

                                            Doc.Range(Doc.Range().End - 1, Doc.Range().End - 1).Select()

                                            Doc.ActiveWindow.Selection.Paste()

                                            NewDoc.Close(Word.WdSaveOptions.wdDoNotSaveChanges)
                                        End If
                                    End If
                                    ' Runs for every file whose second segment matches, even when
                                    ' its section is unchecked, so skipped files still leave an
                                    ' empty paragraph.
                                    Doc.ActiveWindow.Selection.InsertParagraphAfter()
                                End If
                            Next
                        End If
                    End If

                    ' Counts every looked-up 問題ID, including ones marked 出題しない.
                    No += 1
                Next

                ' 12.7 mm converts to 36 points (half an inch) on all four sides.
                Doc.PageSetup.TopMargin = App.MillimetersToPoints(12.7)
                Doc.PageSetup.BottomMargin = App.MillimetersToPoints(12.7)
                Doc.PageSetup.LeftMargin = App.MillimetersToPoints(12.7)
                Doc.PageSetup.RightMargin = App.MillimetersToPoints(12.7)
                ' Applied to the whole range after all content is in, so it overrides the spacing,
                ' colour and size of the pasted guide documents.
                Doc.Range.ParagraphFormat.SpaceAfterAuto = 0
                Doc.Range.ParagraphFormat.SpaceBeforeAuto = 0
                Doc.Range.ParagraphFormat.SpaceBefore = 0
                Doc.Range.ParagraphFormat.SpaceAfter = 0
                Doc.Range.ParagraphFormat.LineSpacingRule = Word.WdLineSpacing.wdLineSpaceSingle
                Doc.Range.Font.Color = Word.WdColor.wdColorBlack
                Doc.Range.Font.Size = 10.5
                ' Writes the subject name into the first section's primary header only,
                ' right-aligned by the next line.
                Doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.Text = Dalrorio.科目.科目マスター.科目名
                Doc.Sections(1).Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Range.ParagraphFormat.Alignment = Word.WdParagraphAlignment.wdAlignParagraphRight
                ' Word is made visible only after all building and formatting is done, so the user
                ' never watches the document being assembled.
                waiting.Close()
                App.Visible = True
                ウィンドウをアクティブにする("OpusApp")
            Catch ex As Exception
                waiting.Close()
                ' Quits Word only while it is still hidden, so a failure doesn't leave an
                ' invisible Word process behind. If the error comes after Visible is set, the user
                ' keeps the open window.
                If Not App.Visible Then
                    App.Quit(Word.WdSaveOptions.wdDoNotSaveChanges)
                End If
                ' Shows only the exception message; the partly built document is discarded along
                ' with the hidden instance.
                MsgBox(ex.Message)
            Finally
            End Try
        End If

    End Sub
End Class
