' Builds exam subjects by copying questions out of non-exam subjects, using CSV files to pass data
' between the steps. Two link handlers export subject question lists to CSV. One lists exam
' subjects as targets. The other lists non-exam subjects as sources and adds an empty To科目ID
' column for the user to fill in. The filled-in source CSV is then either checked, which only
' confirms that each listed source question exists, or imported row by row through 問題インポート.
' 問題インポート reads the source and target QuestionData XML files, appends a renumbered copy of the
' question and its child records to the target, saves it, and copies the question's resource and
' simulation files under the new name.
Imports System.IO

Public Class 試験Builder
    ''' <summary>
    ''' Applies the application icon and the shared control settings when the form opens.
    ''' </summary>
    Private Sub 試験Builder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(CType(Me, Control), Nothing, False)
    End Sub

    ''' <summary>
    ''' Exports the questions of the chosen exam subjects (those whose master has 試験 set) to
    ''' インポート先の問題.csv, so the user can see what each target already holds. Cancelling either dialog
    ''' ends the handler with no output.
    ''' </summary>
    Private Sub llblインポート先の問題をCSV出力_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbl試験データをCSV出力.LinkClicked
        Dim frm As New リストSelecter
        frm.lblMsg.Text = "インポート先の科目を選択してください（複数可）"

        frm.listリスト.MultiSelect = True
        frm.listリスト.Columns.Add("科目ID", 60)
        frm.listリスト.Columns.Add("科目名", 240)

        '科目の追加---------------------------------------------------
        For Each os As 科目 In Dalrorio.科目c
            ' Only exam subjects are offered here; the source export below offers the opposite
            ' set.
            If os.科目マスター.試験 = True Then
                Dim lvi As New ListViewItem(os.科目ID)

                lvi.SubItems.Add(os.科目マスター.科目名)
                frm.listリスト.Items.Add(lvi)
            End If
        Next
        '-------------------------------------------------------------
        If frm.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        Dim fsfd As New FolderBrowserDialog
        fsfd.ShowNewFolderButton = True
        fsfd.Description = "出力先を指定してください"
        If fsfd.ShowDialog() <> DialogResult.OK Then
            Return
        End If

        Dim dt As New DataTable
        dt.Columns.Add("科目ID")
        dt.Columns.Add("科目名")
        dt.Columns.Add("問題ID")
        dt.Columns.Add("学習内容")

        For Each lvi As ListViewItem In frm.listリスト.SelectedItems
            ' The list item text is the subject ID set when the list was filled, so it serves as
            ' the lookup key.
            Dim os As 科目 = Dalrorio.科目c.FindBy科目ID(lvi.Text)

            '問題データのロード
            Dim InputDataFileName As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & os.科目ID & ".QuestionData.xml"
            Dim QuestionData As DalrorioCloudService.QuestionData
            ' A subject with no XML yet is treated as having no questions; the empty arrays keep
            ' the loop below from iterating over Nothing.
            If IO.File.Exists(InputDataFileName) Then
                QuestionData = CommonCode.DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(InputDataFileName)
            Else
                QuestionData = New DalrorioCloudService.QuestionData
                With QuestionData
                    .問題 = New DalrorioCloudService.問題() {}
                    .設問 = New DalrorioCloudService.設問() {}
                    .設問判定 = New DalrorioCloudService.設問判定() {}
                    .設問基準 = New DalrorioCloudService.設問基準() {}
                    .設問設定 = New DalrorioCloudService.設問設定() {}
                    .問題スライド = New DalrorioCloudService.問題スライド() {}
                    .問題エリア = New DalrorioCloudService.問題エリア() {}
                    .学習分野 = New DalrorioCloudService.学習分野() {}
                    .評価スキル = New DalrorioCloudService.評価スキル() {}
                    .評価タスク = New DalrorioCloudService.評価タスク() {}
                    .関連問題 = New DalrorioCloudService.関連問題() {}
                End With
            End If
            For Each oq As DalrorioCloudService.問題 In QuestionData.問題
                Dim dr As DataRow = dt.NewRow
                dr("科目ID") = os.科目ID
                dr("科目名") = os.科目マスター.科目名
                dr("問題ID") = oq.問題ID
                dr("学習内容") = oq.学習内容
                dt.Rows.Add(dr)
            Next
        Next

        CommonCode.DataTableToCSV(dt, fsfd.SelectedPath & "\インポート先の問題.csv", "", False)

        MsgBox("出力しました")
    End Sub

    ''' <summary>
    ''' Exports the questions of the chosen non-exam subjects to インポート元の問題.csv. Its fifth column,
    ''' To科目ID, is left empty so the user can enter the exam subject each question should go to;
    ''' this is the file the check and import handlers read back.
    ''' </summary>
    Private Sub llblインポート用データの出力をCSV出力_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblインポート用データの作成.LinkClicked
        Dim frm As New リストSelecter
        frm.lblMsg.Text = "インポート元の科目を選択してください（複数可）"

        frm.listリスト.MultiSelect = True
        frm.listリスト.Columns.Add("科目ID", 60)
        frm.listリスト.Columns.Add("科目名", 240)

        For Each os As 科目 In Dalrorio.科目c
            If os.科目マスター.試験 = False Then
                Dim lvi As New ListViewItem(os.科目ID)

                lvi.SubItems.Add(os.科目マスター.科目名)
                frm.listリスト.Items.Add(lvi)
            End If
        Next

        If frm.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        Dim fsfd As New FolderBrowserDialog
        fsfd.ShowNewFolderButton = True
        fsfd.Description = "出力先を指定してください"
        If fsfd.ShowDialog() <> DialogResult.OK Then
            Return
        End If

        Dim dt As New DataTable
        dt.Columns.Add("From科目ID")
        dt.Columns.Add("From科目名")
        dt.Columns.Add("From問題ID")
        dt.Columns.Add("From学習内容")
        ' Never filled here; rows still blank in this column are skipped when the CSV is read
        ' back.
        dt.Columns.Add("To科目ID")

        For Each lvi As ListViewItem In frm.listリスト.SelectedItems
            Dim os As 科目 = Dalrorio.科目c.FindBy科目ID(lvi.Text)

            '問題データのロード
            Dim InputDataFileName As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & os.科目ID & ".QuestionData.xml"
            Dim QuestionData As DalrorioCloudService.QuestionData
            If IO.File.Exists(InputDataFileName) Then
                QuestionData = CommonCode.DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(InputDataFileName)
            Else
                QuestionData = New DalrorioCloudService.QuestionData
                With QuestionData
                    .問題 = New DalrorioCloudService.問題() {}
                    .設問 = New DalrorioCloudService.設問() {}
                    .設問判定 = New DalrorioCloudService.設問判定() {}
                    .設問基準 = New DalrorioCloudService.設問基準() {}
                    .設問設定 = New DalrorioCloudService.設問設定() {}
                    .問題スライド = New DalrorioCloudService.問題スライド() {}
                    .問題エリア = New DalrorioCloudService.問題エリア() {}
                    .学習分野 = New DalrorioCloudService.学習分野() {}
                    .評価スキル = New DalrorioCloudService.評価スキル() {}
                    .評価タスク = New DalrorioCloudService.評価タスク() {}
                    .関連問題 = New DalrorioCloudService.関連問題() {}
                End With
            End If

            For Each oq As DalrorioCloudService.問題 In QuestionData.問題
                Dim dr As DataRow = dt.NewRow
                dr("From科目ID") = os.科目ID
                dr("From科目名") = os.科目マスター.科目名
                dr("From問題ID") = oq.問題ID
                dr("From学習内容") = oq.学習内容
                dt.Rows.Add(dr)
            Next
        Next

        CommonCode.DataTableToCSV(dt, fsfd.SelectedPath & "\インポート元の問題.csv", "", False)

        MsgBox("出力しました")
    End Sub

    ''' <summary>
    ''' Validates a filled-in source CSV without changing any data. Each row with a target is
    ''' checked, and failures are collected into one message with a tab-separated line per failing
    ''' row, or "OK" when none fail.
    ''' </summary>
    Private Sub llblインポート用データのチェック_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblインポート用データのチェック.LinkClicked
        Dim ofd As New OpenFileDialog() With {
            .FileName = "*.csv",
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
            .Filter = "csvファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*",
            .FilterIndex = 1,
            .Title = "ファイルを選択してください",
            .RestoreDirectory = True,
            .CheckPathExists = True}

        If ofd.ShowDialog() <> DialogResult.OK Then Return 'キャンセルの場合

        Dim ErrorMessage As String = ""

        Dim List As List(Of String()) = CommonCode.CSVToList_エンコード取得(ofd.FileName)
        ' Drops the header row (first cell From科目ID) and rows with no target, then sorts by target
        ' and source as text, before the IDs are normalised below.
        Dim lists = (From col In List Where col(0) <> "From科目ID" AndAlso col(4) <> "" Select col Order By col(4), col(0)).ToArray

        ' Both IDs become five-digit text, e.g. "12" becomes "00012", matching how subject IDs
        ' form the XML and resource file names; a non-numeric ID cell makes CInt throw.
        Dim tests = (From col In lists Select New With {Key .from科目ID = Format(CInt(col(0)), "00000"), .from科目名 = col(1), .from問題ID = col(2), .from学習内容 = col(3), .to科目ID = Format(CInt(col(4)), "00000")}).ToArray

        ' Groups rows by target subject, then by distinct source subject, then visits that
        ' source's rows. The anonymous type compares by its Key fields, so each ID/name pair
        ' appears once. The import handler uses the same nesting, so both walk rows in the same
        ' order.
        For Each oto科目名 In (From col In tests Where (col.from科目ID <> "From科目ID" AndAlso col.to科目ID <> "") Select col.to科目ID).Distinct
            For Each ofrom In (From col In tests Where (col.to科目ID = oto科目名) Order By col.from科目ID Select New With {Key .科目ID = col.from科目ID, Key .科目名 = col.from科目名}).Distinct
                For Each otest In (From col In tests Where (col.to科目ID = oto科目名 AndAlso col.from科目ID = ofrom.科目ID))
                    ' The source subject name is passed as the chapter name, the same value the
                    ' import uses to place the question in a target chapter.
                    Dim ret As String = インポート用データのチェック(otest.to科目ID, otest.from科目名, ofrom.科目ID, otest.from問題ID)

                    If ret <> "" Then
                        If ErrorMessage <> "" Then ErrorMessage &= vbCrLf
                        ErrorMessage &= ret
                    End If
                Next
            Next
        Next

        If ErrorMessage = "" Then
            MsgBox("OK")
        Else
            MsgBox(ErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string when the source subject's XML exists and contains the question.
    ''' Otherwise it returns the four row values joined by tabs, followed by the reason. The target
    ''' subject is not examined.
    ''' </summary>
    Private Function インポート用データのチェック(インポート先の科目ID As String, 学習分野名 As String, インポート元の科目ID As String, インポート元の問題ID As Integer) As String
        Dim 共通 = インポート先の科目ID & vbTab & 学習分野名 & vbTab & インポート元の科目ID & vbTab & インポート元の問題ID

        'インポート元のデータの取得--------------------------------------------
        Dim InputDataFileName As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート元の科目ID & ".QuestionData.xml"

        If Not IO.File.Exists(InputDataFileName) Then
            Return 共通 & "（インポート元のデータがありません）"
        End If

        Dim InputData As DalrorioCloudService.QuestionData = CommonCode.DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(InputDataFileName)

        Dim oq1 = (From col In InputData.問題 Where col.問題ID = インポート元の問題ID).FirstOrDefault
        If oq1 Is Nothing Then Return 共通 & "（この問題はインポート元に存在しません）"

        Return ""
    End Function

    ''' <summary>
    ''' Runs the import for every row of a filled-in source CSV and shows the current question on a
    ''' waiting form. Rows are parsed and ordered exactly as in the check handler, and the Finally
    ''' block closes the waiting form even if an import throws.
    ''' </summary>
    Private Sub llblインポート用データから試験を作成_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblインポート用データから試験を作成.LinkClicked
        Dim ofd As New OpenFileDialog() With {
            .FileName = "*.csv",
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
            .Filter = "csvファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*",
            .FilterIndex = 1,
            .Title = "ファイルを選択してください",
            .RestoreDirectory = True,
            .CheckPathExists = True}

        If ofd.ShowDialog() <> DialogResult.OK Then Return 'キャンセルの場合

        Dim List As List(Of String()) = CommonCode.CSVToList_エンコード取得(ofd.FileName)
        Dim lists = (From col In List Where col(0) <> "From科目ID" AndAlso col(4) <> "" Select col Order By col(4), col(0)).ToArray

        Dim tests = (From col In lists Select New With {Key .from科目ID = Format(CInt(col(0)), "00000"), .from科目名 = col(1), .from問題ID = col(2), .from学習内容 = col(3), .to科目ID = Format(CInt(col(4)), "00000")}).ToArray

        Dim wf = New WaitingForm
        wf.msg.Text = ""
        wf.Show()
        ' Refresh paints the form at once, since the import loop keeps the UI thread busy until it
        ' ends.
        wf.Refresh()

        Try

        For Each oto科目名 In (From col In tests Where (col.from科目ID <> "From科目ID" AndAlso col.to科目ID <> "") Select col.to科目ID).Distinct
            For Each ofrom In (From col In tests Where (col.to科目ID = oto科目名) Order By col.from科目ID Select New With {Key .科目ID = col.from科目ID, Key .科目名 = col.from科目名}).Distinct
                ' Each call re-reads and saves the target XML, so later rows see earlier additions
                ' and receive increasing question IDs.
                For Each otest In (From col In tests Where (col.to科目ID = oto科目名 AndAlso col.from科目ID = ofrom.科目ID))
                    wf.msg.Text = otest.from科目名 & "：" & otest.from問題ID & "をインポートしています"
                    wf.Refresh()

                    問題インポート(oto科目名, otest.from科目名, ofrom.科目ID, otest.from問題ID)
                Next
            Next
        Next

        Finally
            wf.Close()
        End Try
    End Sub

#Region "問題インポート関連"
    ''' <summary>
    ''' Copies one question from a source subject into a target subject. A missing source file or
    ''' question is reported in a message box, and nothing is written. Otherwise the target (or an
    ''' empty set if it has no XML) gets a chapter for the given name, a question with the next free
    ''' ID, and the question's child records retagged to the target.
    ''' </summary>
    Private Sub 問題インポート(インポート先の科目ID As String, 学習分野名 As String, インポート元の科目ID As String, インポート元の問題ID As Integer)
        'インポート元のデータの取得--------------------------------------------
        Dim InputDataFileName As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート元の科目ID & ".QuestionData.xml"

        If Not IO.File.Exists(InputDataFileName) Then
            MsgBox("インポート元のデータがありません", MsgBoxStyle.SystemModal)
            Exit Sub
        End If

        Dim InputData As DalrorioCloudService.QuestionData = CommonCode.DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(InputDataFileName)

        Dim oq1 = (From col In InputData.問題 Where col.問題ID = インポート元の問題ID).FirstOrDefault
        If oq1 Is Nothing Then
            MsgBox("次の問題はインポート元に存在しません" & vbCrLf & "科目ID：" & インポート元の科目ID & " 問題ID：" & インポート元の問題ID, MsgBoxStyle.SystemModal)
            Exit Sub
        End If

        'インポート先のデータの取得---------------------------------------------
        Dim OutputDataFileName As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート先の科目ID & ".QuestionData.xml"
        Dim OutputData As DalrorioCloudService.QuestionData
        If IO.File.Exists(OutputDataFileName) Then
            OutputData = CommonCode.DataContract非シリアル化(Of DalrorioCloudService.QuestionData)(OutputDataFileName)
        Else
            OutputData = New DalrorioCloudService.QuestionData
            With OutputData
                .問題 = New DalrorioCloudService.問題() {}
                .設問 = New DalrorioCloudService.設問() {}
                .設問判定 = New DalrorioCloudService.設問判定() {}
                .設問基準 = New DalrorioCloudService.設問基準() {}
                .設問設定 = New DalrorioCloudService.設問設定() {}
                .問題スライド = New DalrorioCloudService.問題スライド() {}
                .問題エリア = New DalrorioCloudService.問題エリア() {}
                .学習分野 = New DalrorioCloudService.学習分野() {}
                .評価スキル = New DalrorioCloudService.評価スキル() {}
                .評価タスク = New DalrorioCloudService.評価タスク() {}
                .関連問題 = New DalrorioCloudService.関連問題() {}
            End With
        End If

        '学習分野のさがす---------------------------
        Dim os1 = (From col In OutputData.学習分野 Where col.学習分野名 = 学習分野名 OrElse col.学習分野名.EndsWith("章　" & 学習分野名, StringComparison.Ordinal)).FirstOrDefault
        If os1 Is Nothing Then
            'os1が存在しない場合は、学習分野を作成する
            Dim 学習分野ID As Integer
            If OutputData.学習分野.Count = 0 Then
                学習分野ID = 1
            Else
                学習分野ID = (From col In OutputData.学習分野 Select id = col.学習分野ID).Max + 1
            End If

            os1 = New DalrorioCloudService.学習分野
            os1.学習分野ID = 学習分野ID
            os1.学習分野名 = "第" & os1.学習分野ID & "章　" & 学習分野名
            CommonCode.配列の末尾に値を追加(OutputData.学習分野, os1)
        End If

        ' This repeats the oq1 lookup and cannot be Nothing here, because the check above returned
        ' when the question was missing.
        Dim iq1 = (From col In InputData.問題 Where col.問題ID = インポート元の問題ID).FirstOrDefault
        Dim ファイル名 As String = iq1.ファイル名
        ' The source names are kept so the files to copy can still be located after the new names
        ' are set.
        Dim 課題ファイル名 As String = iq1.課題ファイル名

        Dim 問題ID As Integer
        ' Uses the same numbering rule as chapters: the highest 問題ID plus 1, or 1 for an empty
        ' target. The ID also becomes the display order, so imported questions sort in import
        ' order.
        If OutputData.問題.Count = 0 Then
            問題ID = 1
        Else
            問題ID = (From col In OutputData.問題 Select id = col.問題ID).Max + 1
        End If

        Dim oq1_new = New DalrorioCloudService.問題
        ' After the source's properties are copied, the subject, ID, chapter and order are
        ' overwritten so the copy belongs to the target.
        CommonCode.プロパティ値をコピーする(oq1_new, iq1)
        oq1_new.科目ID = インポート先の科目ID
        oq1_new.問題ID = 問題ID
        oq1_new.学習分野ID = os1.学習分野ID
        oq1_new.表示順 = 問題ID

        If iq1.ファイル名 IsNot Nothing AndAlso iq1.ファイル名 <> "" Then
            ' Renames the file only when its middle part equals the source question ID. For
            ' example, "00012.7.pptx" for question 7 going to 00034 as question 15 becomes
            ' "00034.15.pptx". An empty or different middle part leaves the copied name as it is.
            Dim lst = Split(iq1.ファイル名, ".")
            If lst(1) <> "" Then
                If Integer.Parse(lst(1)) = インポート元の問題ID Then
                    Dim 拡張子 = lst(2)
                    oq1_new.ファイル名 = インポート先の科目ID & "." & 問題ID & "." & 拡張子
                End If
            End If
        End If

        ' The task file name gets the target subject ID and the new question ID; for example,
        ' "00012.7.xlsx" becomes "00034.15.xlsx".
        If iq1.課題ファイル名 IsNot Nothing AndAlso iq1.課題ファイル名 <> "" Then
            Dim lst = Split(iq1.課題ファイル名, ".")
            Dim 拡張子 = lst(2)
            oq1_new.課題ファイル名 = インポート先の科目ID & "." & 問題ID & "." & 拡張子
        End If

        ' Child records are picked by source question ID alone, since the source XML holds a
        ' single subject. Each kept record is retagged with the target subject and new question ID
        ' before being appended.
        Dim 設問s As DalrorioCloudService.設問() = (From col In InputData.設問 Where col.問題ID = インポート元の問題ID).ToArray
        For Each ls In 設問s
            ls.科目ID = インポート先の科目ID
            ls.問題ID = 問題ID
        Next

        Dim 設問判定s As DalrorioCloudService.設問判定() = (From col In InputData.設問判定 Where col.問題ID = インポート元の問題ID).ToArray
        For Each ls In 設問判定s
            ls.科目ID = インポート先の科目ID
            ls.問題ID = 問題ID
        Next

        Dim 設問基準s As DalrorioCloudService.設問基準() = (From col In InputData.設問基準 Where col.問題ID = インポート元の問題ID).ToArray
        For Each ls In 設問基準s
            ls.科目ID = インポート先の科目ID
            ls.問題ID = 問題ID
        Next

        Dim 設問設定s As DalrorioCloudService.設問設定() = (From col In InputData.設問設定 Where col.問題ID = インポート元の問題ID).ToArray
        For Each ls In 設問設定s
            ls.科目ID = インポート先の科目ID
            ls.問題ID = 問題ID
        Next

        Dim 問題スライドs As DalrorioCloudService.問題スライド() = (From col In InputData.問題スライド Where col.問題ID = インポート元の問題ID).ToArray
        For Each ls In 問題スライドs
            ls.科目ID = インポート先の科目ID
            ls.問題ID = 問題ID
        Next

        Dim 問題エリアs As DalrorioCloudService.問題エリア() = (From col In InputData.問題エリア Where col.問題ID = インポート元の問題ID).ToArray
        For Each ls In 問題エリアs
            ls.科目ID = インポート先の科目ID
            ls.問題ID = 問題ID
        Next


        ' Only the question and these six child collections are appended here; a newly created
        ' chapter was already appended above.
        CommonCode.配列の末尾に値を追加(OutputData.問題, oq1_new)
        CommonCode.配列の末尾に値を追加(OutputData.設問, 設問s)
        CommonCode.配列の末尾に値を追加(OutputData.設問判定, 設問判定s)
        CommonCode.配列の末尾に値を追加(OutputData.設問基準, 設問基準s)
        CommonCode.配列の末尾に値を追加(OutputData.設問設定, 設問設定s)
        CommonCode.配列の末尾に値を追加(OutputData.問題スライド, 問題スライドs)
        CommonCode.配列の末尾に値を追加(OutputData.問題エリア, 問題エリアs)

        ' The target is saved before any file is copied, so a failed copy leaves the question in
        ' the target XML and only shows a message.
        CommonCode.DataContractシリアル化(OutputData, OutputDataFileName)

        'ファイルのコピー------------------------------------------------------------------
        If oq1_new.ファイル名 <> "" Then
            Dim SourceFileName As String = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & ファイル名
            Dim DestFileName As String = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & oq1_new.ファイル名

            ' Dir returns an empty string when nothing matches, so a missing source file is
            ' skipped without a message.
            If Dir(SourceFileName) <> "" Then
                Try
                    FileCopy(SourceFileName, Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & oq1_new.ファイル名)
                Catch ex As Exception
                    MsgBox("ファイルをコピーできませんでした：" & New FileInfo(SourceFileName).Name & vbCrLf & ex.Message)
                End Try
            End If
        End If

        ' The task file follows the same rule, using the source task file name kept before the
        ' properties were copied.
        If oq1_new.課題ファイル名 <> "" Then
            Dim SourceFileName As String = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & 課題ファイル名
            Dim DestFileName As String = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & oq1_new.課題ファイル名

            If Dir(SourceFileName) <> "" Then
                Try
                    FileCopy(SourceFileName, DestFileName)
                Catch ex As Exception
                    MsgBox("ファイルをコピーできませんでした：" & New FileInfo(SourceFileName).Name & vbCrLf & ex.Message)
                End Try
            End If
        End If

        ' Copies every simulation file whose name starts with the source subject ID, a dot, the
        ' source question ID and another dot, replacing that prefix with the target subject and
        ' new question ID.
        For Each onew_fn In Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.Simulation, ""), インポート元の科目ID & "." & インポート元の問題ID & ".*")
            Dim fn = Path.GetFileName(onew_fn)
            Dim ist_mondaiid = 問題ID.ToString
            ' Mid starts at the dot after the question ID. For "00012.7.dat" going to 00034 as
            ' question 15, the start is 5+1+2=8 and the length is 11-5-1-1=4, which gives ".dat"
            ' and the destination "00034.15.dat". The offset uses the target ID's length, which
            ' equals the source's when both are five-digit IDs from the callers.
            Dim dest_fn = Dalrorio.GetPath(DalrorioPath.Simulation, "") & "\" & インポート先の科目ID & "." & ist_mondaiid & Mid(fn, インポート先の科目ID.ToString.Length + インポート元の問題ID.ToString.Length + 2, fn.Length - インポート先の科目ID.ToString.Length - インポート元の問題ID.ToString.Length - 1)
            Try
                FileCopy(onew_fn, dest_fn)
            Catch ex As Exception
                MsgBox("ファイルをコピーできませんでした：" & New FileInfo(onew_fn).Name & vbCrLf & ex.Message)
            End Try
        Next
    End Sub
#End Region
End Class
