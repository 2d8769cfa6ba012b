Imports System.IO

''' <summary>
''' The start menu's packaging and file tools (staff menus): embedding a manifest and signing with the Windows SDK
''' programs kept in References (mt.exe, signtool.exe, as デジタル署名_old runs signtool), the demo checks and the
''' demo import of a subject, the questions still in work, the project export, renaming and listing files, and the
''' Office tools (merging workbooks, checking that Office files open) through the Office application.
''' </summary>
Partial Public Class frm_スタートメニュー

    ''' <summary>Runs a Windows SDK program of References and returns what it printed.</summary>
    Private Shared Function SDKツールを実行(ByVal exe As String, ByVal args As String) As String
        ' UseShellExecute must be False for the output to be redirected; the tool is looked up in
        ' the References folder by its file name.
        Dim psi As New ProcessStartInfo(Dalrorio.GetPath(DalrorioPath.References, "") & "\" & exe, args) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
        Using p = Process.Start(psi)
            ' Standard output is read to its end, then standard error, and both are joined in that
            ' order before waiting for the exit; the exit code is not checked.
            Dim 出力 = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            Return 出力
        End Using
    End Function

    Private Sub テキストを表示(ByVal title As String, ByVal text As String)
        Dim f As New テキストDisplay With {.Text = title}
        f.txtテキスト.Text = text
        f.ShowDialog(Me)
    End Sub

    Private Shared Function ファイルを選択(ByVal title As String, ByVal filter As String, ByVal 複数 As Boolean) As String()
        ' "All files" is appended to every filter, so the caller passes only its own filter.
        Dim ofd As New OpenFileDialog With {.Title = title, .Filter = filter & "|すべてのファイル (*.*)|*.*", .Multiselect = 複数}
        ' A cancel gives an empty array, so callers' For Each loops simply do not run.
        Return If(ofd.ShowDialog() = DialogResult.OK, ofd.FileNames, {})
    End Function

    Private Shared Function フォルダを選択(ByVal description As String) As String
        Dim fbd As New FolderBrowserDialog With {.Description = description, .ShowNewFolderButton = True}
        ' "" means cancelled; every caller tests for it.
        Return If(fbd.ShowDialog() = DialogResult.OK, fbd.SelectedPath, "")
    End Function

    ''' <summary>The subjects selected in the list, else every installed subject.</summary>
    Private Function 対象の科目ID() As String()
        Dim ids = 選択した科目ID()
        ' With no selection the tools work on every installed subject.
        Return If(ids.Length > 0, ids, Dalrorio.科目c.Select(Function(x) x.科目ID).ToArray)
    End Function

    Private Shared Function 問題データ(ByVal 科目ID As String) As DalrorioCloudService.QuestionData
        ' Reads QuestionData\<科目ID>.QuestionData.xml; callers treat a Nothing result as a subject
        ' without question data.
        Return DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & 科目ID & ".QuestionData.xml")
    End Function

#Region "マニフェストとデジタル署名"

    ''' <summary>mt.exe puts &lt;exe&gt;.manifest into the executable as its resource #1.</summary>
    Private Sub menuマニフェストを埋め込む_Click(sender As Object, e As EventArgs) Handles menuマニフェストを埋め込む.Click
        ' Single selection, so the loop runs once or, on cancel, not at all.
        For Each exe In ファイルを選択("マニフェストを埋め込むファイルを指定してください", "実行ファイル (*.exe)|*.exe", False)
            Dim manifest = exe & ".manifest"
            ' The manifest must sit beside the executable under the same name plus .manifest;
            ' without it the whole menu stops.
            If Not File.Exists(manifest) Then
                MsgBox("マニフェストファイルがありません：" & vbCrLf & manifest)
                Exit Sub
            End If
            ' For C:\a\x.exe the arguments become -manifest "C:\a\x.exe.manifest"
            ' -outputresource:"C:\a\x.exe";#1, and mt's printed output is shown; a failure to
            ' start mt is shown as a message.
            Try
                テキストを表示(menuマニフェストを埋め込む.Text, SDKツールを実行("mt.exe", "-manifest """ & manifest & """ -outputresource:""" & exe & """;#1"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

    Private Sub menuデジタル署名_Click(sender As Object, e As EventArgs) Handles menuデジタル署名.Click
        Dim files = ファイルを選択("デジタル署名するファイルを指定してください（複数選択可）", "署名するファイル (*.exe;*.dll;*.msi)|*.exe;*.dll;*.msi", True)
        If files.Length = 0 Then Exit Sub
        ' Every file is signed before anything is reported; a non-empty string from デジタル署名_old
        ' counts as that file's error.
        Dim エラー = files.Select(Function(f) デジタル署名_old(f)).Where(Function(x) x <> "").ToArray
        If エラー.Length = 0 Then
            MsgBox("デジタル署名しました")
        Else
            テキストを表示(menuデジタル署名.Text, String.Join(vbCrLf, エラー))
        End If
    End Sub

    Private Sub menuデジタル署名_Verify_Click(sender As Object, e As EventArgs) Handles menuデジタル署名_Verify.Click
        ' signtool verify /pa checks against the default Authenticode policy and /v prints the
        ' details, which are shown as text.
        For Each f In ファイルを選択("デジタル署名を検証するファイルを指定してください", "署名したファイル (*.exe;*.dll;*.msi)|*.exe;*.dll;*.msi", False)
            Try
                テキストを表示(menuデジタル署名_Verify.Text, SDKツールを実行("signtool.exe", "verify /pa /v """ & f & """"))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub

#End Region
#Region "デモとWorking"

    ''' <summary>The questions of the subjects with no demo file (Demo\&lt;科目ID&gt;.&lt;問題ID&gt;.*).</summary>
    Private Sub menuデモがあるかチェック_Click(sender As Object, e As EventArgs) Handles menuデモがあるかチェック.Click
        Dim demo = Dalrorio.GetPath(DalrorioPath.Demo, "")
        Dim なし As New List(Of String)
        For Each id In 対象の科目ID()
            Dim qd = 問題データ(id)
            If qd Is Nothing Then
                なし.Add(id & vbTab & "問題データがありません")
                Continue For
            End If
            ' A question list of Nothing counts as no questions.
            For Each q In If(qd.問題, {})
                ' Any extension counts as a demo: subject X1, question 3 looks for X1.3.*; if the
                ' Demo folder does not exist, every question is listed.
                If Not Directory.Exists(demo) OrElse Directory.GetFiles(demo, id & "." & q.問題ID & ".*").Length = 0 Then なし.Add(id & vbTab & q.問題ID & vbTab & q.学習内容)
            Next
        Next
        If なし.Count = 0 Then
            MsgBox("すべての問題にデモがあります")
        Else
            テキストを表示("デモがない問題", String.Join(vbCrLf, なし))
        End If
    End Sub

    ''' <summary>The finished demo videos of a folder, named &lt;問題ID&gt;.&lt;拡張子&gt;, go into Demo as &lt;科目ID&gt;.&lt;問題ID&gt;.&lt;拡張子&gt; for the selected subject.</summary>
    Private Sub menuデモ最終処理_Click(sender As Object, e As EventArgs) Handles menuデモ最終処理.Click
        Dim ids = 選択した科目ID()
        ' The imported names carry one subject ID, so exactly one subject must be selected.
        If ids.Length <> 1 Then
            MsgBox("科目をひとつ選択してください")
            Exit Sub
        End If
        Dim folder = フォルダを選択("デモの動画のフォルダを指定してください")
        If folder = "" Then Exit Sub
        Dim demo = Dalrorio.GetDirectory(Dalrorio.GetPath(DalrorioPath.Demo, ""))
        Dim 取り込んだ As Integer = 0
        Dim 対象外 As New List(Of String)
        For Each f In Directory.GetFiles(folder)
            Dim s = Path.GetFileName(f).Split("."c)
            ' Only names of exactly two parts with a numeric first part are taken: "007.mp4"
            ' becomes <科目ID>.7.mp4, since CInt drops the leading zeros, while "a.b.mp4" or
            ' "intro.mp4" are listed as skipped.
            If s.Length = 2 AndAlso IsNumeric(s(0)) Then
                ' Overwrite is True, so an existing demo for that question is replaced.
                File.Copy(f, demo & "\" & ids(0) & "." & CInt(s(0)) & "." & s(1), True)
                取り込んだ += 1
            Else
                対象外.Add(Path.GetFileName(f))
            End If
        Next
        MsgBox(取り込んだ & "件のデモを取り込みました" & If(対象外.Count = 0, "", vbCrLf & "対象外：" & String.Join(",", 対象外)))
    End Sub

    ''' <summary>The questions still in work (出題しない) of the subjects, as CSV.</summary>
    Private Sub menuWorkingを出力_Click(sender As Object, e As EventArgs) Handles menuWorkingを出力.Click
        Dim dt As New DataTable
        For Each c In {"科目ID", "問題ID", "表示順", "学習内容"}
            dt.Columns.Add(c)
        Next
        For Each id In 対象の科目ID()
            Dim qd = 問題データ(id)
            ' Unlike the demo check, a subject without question data is skipped silently here.
            If qd Is Nothing Then Continue For
            ' 出題しない is nullable; Nothing counts as False, so only questions explicitly marked
            ' appear.
            For Each q In If(qd.問題, {}).Where(Function(x) x.出題しない.GetValueOrDefault)
                dt.Rows.Add(id, q.問題ID, q.表示順, q.学習内容)
            Next
        Next
        ' No CSV is written and no destination is asked for when there are no rows.
        If dt.Rows.Count = 0 Then
            MsgBox("作業中の問題はありません")
            Exit Sub
        End If
        Dim path = CSV出力先を取得("Working")
        If path = "" Then Exit Sub
        DataTableToCSV(dt, path)
        MsgBox("出力しました：" & vbCrLf & path)
    End Sub

#End Region
#Region "ファイル"

    ''' <summary>The program's project folder (Dalrorio beside its bin) of the development folder, without bin and obj, as a zip.</summary>
    Private Sub menuナレロープロジェクトをエクスポート_Click(sender As Object, e As EventArgs) Handles menuナレロープロジェクトをエクスポート.Click
        Try
            Dim project = Dalrorio.GetPath(DalrorioPath.DevelopmentFolder, "") & "\Dalrorio"
            Dim folder = フォルダを選択("エクスポート先を指定してください")
            If folder = "" Then Exit Sub
            ' The zip is named Dalrorio.<yyMMdd>.<HHmmss>.zip in the chosen folder, so repeated
            ' exports do not overwrite each other.
            Dim zipfile = folder & "\Dalrorio." & Format(Now, "yyMMdd.HHmmss") & ".zip"
            ' Entry names are written as Shift_JIS so Japanese file names survive in the archive.
            Using zip As New Ionic.Zip.ZipFile(System.Text.Encoding.GetEncoding("shift_jis"))
                ' AddDirectory puts the folder's contents at the archive root, so its bin and obj
                ' folders appear as entries starting with "bin/" and "obj/", and only those
                ' top-level ones are removed.
                zip.AddDirectory(project)
                ' ToList takes the matches out before RemoveEntries changes the Entries
                ' collection.
                zip.RemoveEntries(zip.Entries.Where(Function(x) x.FileName.StartsWith("bin/") OrElse x.FileName.StartsWith("obj/")).ToList)
                zip.Save(zipfile)
            End Using
            MsgBox("エクスポートしました：" & vbCrLf & zipfile)
        Catch ex As Exception
            ' Any failure, including in AddDirectory or Save, ends in this message.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Replaces a text in the names of the files of a folder and its subfolders.</summary>
    Private Sub menuファイル名の置換_Click(sender As Object, e As EventArgs) Handles menuファイル名の置換.Click
        Dim folder = フォルダを選択("ファイル名を置換するフォルダを指定してください")
        If folder = "" Then Exit Sub
        Dim 置換前 = InputBox("置換する文字列を入力してください", menuファイル名の置換.Text)
        ' An empty search text, or a cancelled InputBox, ends here; an empty replacement is
        ' allowed and deletes the text from the names.
        If 置換前 = "" Then Exit Sub
        Dim 置換後 = InputBox("置換後の文字列を入力してください", menuファイル名の置換.Text)
        Dim 置換した As Integer = 0
        Dim できない As New List(Of String)
        ' Subfolders are searched too, but only file names are matched; folder names are never
        ' renamed.
        For Each f In Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Where(Function(x) Path.GetFileName(x).Contains(置換前))
            ' Every occurrence is replaced and the file stays in its folder: with "old" → "new",
            ' "a_old_old.txt" becomes "a_new_new.txt".
            Dim 新 = Path.Combine(Path.GetDirectoryName(f), Path.GetFileName(f).Replace(置換前, 置換後))
            ' An existing target name is listed and skipped, never overwritten.
            If File.Exists(新) Then
                できない.Add(Path.GetFileName(新))
                Continue For
            End If
            File.Move(f, 新)
            置換した += 1
        Next
        MsgBox(置換した & "件のファイル名を置換しました" & If(できない.Count = 0, "", vbCrLf & "同じ名前のファイルがあります：" & String.Join(",", できない)))
    End Sub

    Private Sub 名前一覧をコピー(ByVal 名前() As String)
        クリップボードにコピー(String.Join(vbCrLf, 名前))
        ' The count is the number of names copied, including zero for an empty folder.
        MsgBox(名前.Length & "件の名前をクリップボードにコピーしました")
    End Sub

    Private Sub menuファイル名一覧をクリップボードにコピー_Click(sender As Object, e As EventArgs) Handles menuファイル名一覧をクリップボードにコピー.Click
        Dim folder = フォルダを選択("フォルダを指定してください")
        ' Only the top folder's files, sorted by name.
        If folder <> "" Then 名前一覧をコピー(Directory.GetFiles(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray)
    End Sub

    Private Sub menuサブフォルダ名一覧をクリップボードにコピー_Click(sender As Object, e As EventArgs) Handles menuサブフォルダ名一覧をクリップボードにコピー.Click
        Dim folder = フォルダを選択("フォルダを指定してください")
        ' Only the direct subfolders, sorted by name.
        If folder <> "" Then 名前一覧をコピー(Directory.GetDirectories(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray)
    End Sub

#End Region
#Region "Office"

    ''' <summary>Every sheet of the chosen workbooks, in order, into one new workbook saved where chosen (Excel).</summary>
    Private Sub menu複数のExcelワークブックを結合_Click(sender As Object, e As EventArgs) Handles menu複数のExcelワークブックを結合.Click
        Dim files = ファイルを選択("結合するワークブックを指定してください（複数選択可）", "Excelブック (*.xlsx;*.xlsm;*.xls)|*.xlsx;*.xlsm;*.xls", True)
        If files.Length = 0 Then Exit Sub
        Dim sfd As New SaveFileDialog With {.Title = "結合したブックの保存先を指定してください", .Filter = "Excelブック (*.xlsx)|*.xlsx", .FileName = "結合.xlsx"}
        If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Excel is late-bound through CreateObject; excel stays Nothing if it cannot be created,
        ' which Finally checks.
        Dim excel As Object = Nothing
        Try
            excel = CreateObject("Excel.Application")
            Dim book As Object = excel.Workbooks.Add()
            ' The new workbook's own first sheet is kept until the copies are in, because a
            ' workbook must always keep at least one sheet, and deleted afterwards.
            Dim 初めのシート As Object = book.Worksheets(1)
            For Each f In files
                Dim src As Object = excel.Workbooks.Open(f)
                For Each sheet As Object In src.Worksheets
                    ' Each copy goes after the current last sheet, so the result keeps the file
                    ' order, then the sheet order within each file.
                    sheet.Copy(After:=book.Worksheets(book.Worksheets.Count))
                Next
                ' Each source is closed without saving.
                src.Close(False)
            Next
            初めのシート.Delete()
            book.SaveAs(sfd.FileName)
            book.Close(False)
            MsgBox("結合しました：" & vbCrLf & sfd.FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Quit runs on both success and failure, so Excel does not stay running after an
            ' error.
            If excel IsNot Nothing Then excel.Quit()
        End Try
    End Sub

    ''' <summary>Opens each file of the folder in the Office application (its ProgId and collection) and lists those it cannot open.</summary>
    Private Sub Officeファイルベリファイ(ByVal ProgId As String, ByVal コレクション As String, ByVal 拡張子() As String)
        Dim folder = フォルダを選択("ベリファイするファイルのフォルダを指定してください")
        If folder = "" Then Exit Sub
        ' Extensions are compared in lower case against the given list, so ".XLSX" matches as
        ' well.
        Dim files = Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Where(Function(x) 拡張子.Contains(Path.GetExtension(x).ToLower)).ToArray
        Dim 開けない As New List(Of String)
        ' Created before the Try, so if the application cannot be created the exception leaves the
        ' method before Quit is needed.
        Dim app As Object = CreateObject(ProgId)
        Try
            For Each f In files
                Try
                    ' CallByName reads the named collection (Workbooks, Presentations or
                    ' Documents) and calls its Open with the path, so the same code serves all
                    ' three applications.
                    Dim doc As Object = CallByName(CallByName(app, コレクション, CallType.Get), "Open", CallType.Method, f)
                    ' An exception from either Open or Close is recorded with its message, and the
                    ' loop goes on to the next file.
                    doc.Close()
                Catch ex As Exception
                    開けない.Add(f & vbTab & ex.Message)
                End Try
            Next
        Finally
            ' Quit runs even if the loop itself fails.
            app.Quit()
        End Try
        If 開けない.Count = 0 Then
            ' A folder with no matching files reports 0 files, all opened.
            MsgBox(files.Length & "件のファイルをすべて開けました")
        Else
            テキストを表示("開けないファイル（" & 開けない.Count & "/" & files.Length & "件）", String.Join(vbCrLf, 開けない))
        End If
    End Sub

    ''' <summary>
    ''' Each Office check passes its ProgId, the collection that has Open, and the extensions of
    ''' that application's files.
    ''' </summary>
    Private Sub menuOfficeファイルベリファイ_Excel_Click(sender As Object, e As EventArgs) Handles menuOfficeファイルベリファイ_Excel.Click
        Officeファイルベリファイ("Excel.Application", "Workbooks", {".xlsx", ".xlsm", ".xls"})
    End Sub

    Private Sub menuOfficeファイルベリファイ_PowerPoint_Click(sender As Object, e As EventArgs) Handles menuOfficeファイルベリファイ_PowerPoint.Click
        Officeファイルベリファイ("PowerPoint.Application", "Presentations", {".pptx", ".pptm", ".ppt"})
    End Sub

    Private Sub menuOfficeファイルベリファイ_Word_Click(sender As Object, e As EventArgs) Handles menuOfficeファイルベリファイ_Word.Click
        Officeファイルベリファイ("Word.Application", "Documents", {".docx", ".docm", ".doc"})
    End Sub

#End Region

End Class
