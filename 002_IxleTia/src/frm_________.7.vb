' Copies one subject's question data file into another subject's file, giving the copied records
' the destination subject ID and, where the user agrees, rewriting text fields that mention the
' old ID; it also checks finished imports afterwards. QuestionDataをインポート reads the source XML and
' lists each text field that contains the source ID, with before and after values, in a
' multi-select dialog. It then builds a fresh QuestionData from the source records, applies only
' the selected rewrites, writes the result over the destination file and compares it with a fresh
' read of the source. The menu handler repeats that comparison for every subject, pairing each
' destination ID with its source through Correspondence, which is indexed by destination ID and
' yields source IDs.
Imports System.Xml
Imports System.IO
Imports Microsoft.WindowsAzure.Storage.Table
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Auth
Imports Microsoft.WindowsAzure.Storage.Blob
Imports IxleTia.DalrorioCloudService
Imports System.Management
Partial Public Class frm_スタートメニュー
    Inherits Form

    ''' <summary>
    ''' Callers pass the destination ID first and the source ID second. Nothing is written unless
    ''' the source file exists and the dialog, when shown, returns OK. The destination file is then
    ''' replaced whole, not merged.
    ''' </summary>
    Private Sub QuestionDataをインポート(インポート先科目ID As String, インポート元科目ID As String)
        ' Both paths share one folder and differ only in the ID prefix, so passing equal IDs makes
        ' the import read and rewrite the same file.
        Dim インポート元フォルダパス As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート元科目ID & ".QuestionData.xml"
        Dim インポート先フォルダパス As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート先科目ID & ".QuestionData.xml"

        If File.Exists(インポート元フォルダパス) = False Then
            MsgBox("インポート元科目のQuestionData.xmlが見つかりません")
            Exit Sub
        End If
        Dim インポート元QuestionData As QuestionData = DataContract非シリアル化(Of QuestionData)(インポート元フォルダパス)

        ' Each row stands for one field of one record. The hidden zero-width ID column holds a
        ' dot-joined key that is parsed back later to find the record, and the After column is the
        ' text that will be written if the row stays selected.
        Dim listSelecter As New リストSelecter
        listSelecter.lblMsg.Text = "QuestionData" & vbNewLine & "インポートするデータを選択してください"
        listSelecter.listリスト.MultiSelect = True
        listSelecter.listリスト.Columns.Add("ID", 0, HorizontalAlignment.Left)
        listSelecter.listリスト.Columns.Add("テーブル", 100, HorizontalAlignment.Left)
        listSelecter.listリスト.Columns.Add("フィールド", 100, HorizontalAlignment.Left)
        listSelecter.listリスト.Columns.Add("Before", 100, HorizontalAlignment.Left)
        listSelecter.listリスト.Columns.Add("After", 100, HorizontalAlignment.Left)

        For Each 問題 As DalrorioCloudService.問題 In インポート元QuestionData.問題
            ' Key layout for 問題 rows is "<destination ID>.<問題ID>"; for example destination "B" and
            ' question "Q1" give "B.Q1", whose part 1 is used to find the question again.
            Dim cell As String = インポート先科目ID & "." & 問題.問題ID
            ' Only non-null fields that contain the source ID as a substring get a row, and each
            ' row starts selected so the default is to rewrite them all. The same test is repeated
            ' for each text field below.
            If Not IsNothing(問題.ファイル名) AndAlso 問題.ファイル名.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("問題")
                lvi.SubItems.Add("ファイル名")
                lvi.SubItems.Add(問題.ファイル名)
                lvi.SubItems.Add(科目IDを置換(問題.ファイル名, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(問題.課題ファイル名) AndAlso 問題.課題ファイル名.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("問題")
                lvi.SubItems.Add("課題ファイル名")
                lvi.SubItems.Add(問題.課題ファイル名)
                lvi.SubItems.Add(科目IDを置換(問題.課題ファイル名, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(問題.問題文) AndAlso 問題.問題文.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("問題")
                lvi.SubItems.Add("問題文")
                lvi.SubItems.Add(問題.問題文)
                lvi.SubItems.Add(科目IDを置換(問題.問題文, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(問題.SimulationArgmentsSetup) AndAlso 問題.SimulationArgmentsSetup.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("問題")
                lvi.SubItems.Add("SimulationArgmentsSetup")
                lvi.SubItems.Add(問題.SimulationArgmentsSetup)
                lvi.SubItems.Add(科目IDを置換(問題.SimulationArgmentsSetup, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(問題.SimulationArgmentsRemove) AndAlso 問題.SimulationArgmentsRemove.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("問題")
                lvi.SubItems.Add("SimulationArgmentsRemove")
                lvi.SubItems.Add(問題.SimulationArgmentsRemove)
                lvi.SubItems.Add(科目IDを置換(問題.SimulationArgmentsRemove, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(問題.SimulationArgments判定) AndAlso 問題.SimulationArgments判定.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("問題")
                lvi.SubItems.Add("SimulationArgments判定")
                lvi.SubItems.Add(問題.SimulationArgments判定)
                lvi.SubItems.Add(科目IDを置換(問題.SimulationArgments判定, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
        Next

        For Each 設問基準 As DalrorioCloudService.設問基準 In インポート元QuestionData.設問基準
            ' Criterion rows need four IDs after the subject ID because a single 問題ID does not
            ' identify a 設問基準; for example "B.Q1.S2.J3.K4" splits into parts 1 to 4 = Q1, S2, J3,
            ' K4.
            Dim cell As String = インポート先科目ID & "." & 設問基準.問題ID & "." & 設問基準.設問ID & "." & 設問基準.設問判定ID & "." & 設問基準.設問基準ID
            If Not IsNothing(設問基準.Argments判定) AndAlso 設問基準.Argments判定.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("設問基準")
                lvi.SubItems.Add("Argments判定")
                lvi.SubItems.Add(設問基準.Argments判定)
                lvi.SubItems.Add(科目IDを置換(設問基準.Argments判定, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(設問基準.ArgmentsSetup) AndAlso 設問基準.ArgmentsSetup.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("設問基準")
                lvi.SubItems.Add("ArgmentsSetup")
                lvi.SubItems.Add(設問基準.ArgmentsSetup)
                lvi.SubItems.Add(科目IDを置換(設問基準.ArgmentsSetup, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(設問基準.ArgmentsRemove) AndAlso 設問基準.ArgmentsRemove.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("設問基準")
                lvi.SubItems.Add("ArgmentsRemove")
                lvi.SubItems.Add(設問基準.ArgmentsRemove)
                lvi.SubItems.Add(科目IDを置換(設問基準.ArgmentsRemove, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
        Next

        For Each 設問設定 As DalrorioCloudService.設問設定 In インポート元QuestionData.設問設定
            ' Setting rows carry three IDs after the subject ID, read back later as parts 1 to 3.
            Dim cell As String = インポート先科目ID & "." & 設問設定.問題ID & "." & 設問設定.設問ID & "." & 設問設定.設問設定ID
            If Not IsNothing(設問設定.ArgmentsSetup) AndAlso 設問設定.ArgmentsSetup.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("設問設定")
                lvi.SubItems.Add("ArgmentsSetup")
                lvi.SubItems.Add(設問設定.ArgmentsSetup)
                lvi.SubItems.Add(科目IDを置換(設問設定.ArgmentsSetup, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(設問設定.ArgmentsRemove) AndAlso 設問設定.ArgmentsRemove.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("設問設定")
                lvi.SubItems.Add("ArgmentsRemove")
                lvi.SubItems.Add(設問設定.ArgmentsRemove)
                lvi.SubItems.Add(科目IDを置換(設問設定.ArgmentsRemove, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
            If Not IsNothing(設問設定.ArgmentsSetupRemove) AndAlso 設問設定.ArgmentsSetupRemove.IndexOf(インポート元科目ID) <> -1 Then
                Dim lvi As New ListViewItem(cell)
                lvi.SubItems.Add("設問設定")
                lvi.SubItems.Add("ArgmentsSetupRemove")
                lvi.SubItems.Add(設問設定.ArgmentsSetupRemove)
                lvi.SubItems.Add(科目IDを置換(設問設定.ArgmentsSetupRemove, インポート元科目ID, インポート先科目ID))
                lvi.Selected = True
                listSelecter.listリスト.Items.Add(lvi)
            End If
        Next
        ' When no text names the source ID, the dialog is skipped and every row is still copied
        ' with the destination 科目ID.
        If listSelecter.listリスト.Items.Count <> 0 Then
            listSelecter.listリスト.Select()

            ' Cancelling the dialog leaves the destination file untouched; only OK continues to
            ' the copy.
            If listSelecter.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
        End If

        ' Every array starts empty so that 配列の末尾に値を追加 is given an array to extend, even when the
        ' source has no records of a kind.
        Dim 新QuestionData As New QuestionData

        新QuestionData.学習分野 = {}
        新QuestionData.評価スキル = {}
        新QuestionData.評価タスク = {}
        新QuestionData.問題 = {}
        新QuestionData.設問 = {}
        新QuestionData.設問判定 = {}
        新QuestionData.設問基準 = {}
        新QuestionData.設問設定 = {}
        新QuestionData.問題スライド = {}
        新QuestionData.問題エリア = {}
        新QuestionData.関連問題 = {}

        ' The loops below append the source objects themselves after overwriting their 科目ID, so
        ' the in-memory source data is changed as well. That is why the source file is read again
        ' before the final comparison.
        For Each 学習分野 As DalrorioCloudService.学習分野 In インポート元QuestionData.学習分野
            学習分野.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.学習分野, 学習分野)
        Next
        For Each 評価スキル As DalrorioCloudService.評価スキル In インポート元QuestionData.評価スキル
            評価スキル.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.評価スキル, 評価スキル)
        Next
        For Each 評価タスク As DalrorioCloudService.評価タスク In インポート元QuestionData.評価タスク
            評価タスク.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.評価タスク, 評価タスク)
        Next
        For Each 問題 As DalrorioCloudService.問題 In インポート元QuestionData.問題
            問題.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.問題, 問題)
        Next
        For Each 設問 As DalrorioCloudService.設問 In インポート元QuestionData.設問
            設問.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.設問, 設問)
        Next
        For Each 設問判定 As DalrorioCloudService.設問判定 In インポート元QuestionData.設問判定
            設問判定.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.設問判定, 設問判定)
        Next
        For Each 設問基準 As DalrorioCloudService.設問基準 In インポート元QuestionData.設問基準
            設問基準.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.設問基準, 設問基準)
        Next
        For Each 設問設定 As DalrorioCloudService.設問設定 In インポート元QuestionData.設問設定
            設問設定.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.設問設定, 設問設定)
        Next
        For Each 問題スライド As DalrorioCloudService.問題スライド In インポート元QuestionData.問題スライド
            問題スライド.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.問題スライド, 問題スライド)
        Next
        For Each 問題エリア As DalrorioCloudService.問題エリア In インポート元QuestionData.問題エリア
            問題エリア.科目ID = インポート先科目ID
            配列の末尾に値を追加(新QuestionData.問題エリア, 問題エリア)
        Next
        ' Relations are handled differently: the referring side is set to the destination subject,
        ' and the target subject is translated through Correspondence from a source ID back to its
        ' destination key.
        For Each 関連問題 As DalrorioCloudService.関連問題 In インポート元QuestionData.関連問題
            関連問題.関連元の科目ID = インポート先科目ID
            ' A relation is kept only when its target subject is one of Correspondence's values;
            ' relations to any other subject are dropped from the new data. When several keys
            ' share that value, the first pair found wins.
            If Correspondence.ContainsValue(関連問題.関連先の科目ID) Then
                関連問題.関連先の科目ID = Correspondence.ToArray().Where(
                    Function(x)
                        Return x.Value = 関連問題.関連先の科目ID
                    End Function).First().Key
                配列の末尾に値を追加(新QuestionData.関連問題, 関連問題)
            End If
        Next

        ' Only rows left selected are applied. A deselected row keeps its original text, which
        ' still contains the source ID, while the record's 科目ID has already been changed
        ' regardless.
        For Each lvi As ListViewItem In listSelecter.listリスト.SelectedItems
            Select Case lvi.SubItems(1).Text
                Case "問題"
                    ' The record is found in the new data by the 問題ID taken from part 1 of the row
                    ' key; since the objects are shared, this is the same object appended above.
                    Dim 問題 As DalrorioCloudService.問題 = 新QuestionData.問題.Where(
                        Function(x)
                            Return x.問題ID = lvi.SubItems(0).Text.Split(".")(1)
                        End Function).FirstOrDefault
                    ' Column 2 names the field and column 4 holds the After text computed by
                    ' 科目IDを置換 when the list was built.
                    Select Case lvi.SubItems(2).Text
                        Case "ファイル名"
                            問題.ファイル名 = lvi.SubItems(4).Text
                        Case "課題ファイル名"
                            問題.課題ファイル名 = lvi.SubItems(4).Text
                        Case "問題文"
                            問題.問題文 = lvi.SubItems(4).Text
                        Case "SimulationArgmentsSetup"
                            問題.SimulationArgmentsSetup = lvi.SubItems(4).Text
                        Case "SimulationArgmentsRemove"
                            問題.SimulationArgmentsRemove = lvi.SubItems(4).Text
                        Case "SimulationArgments判定"
                            問題.SimulationArgments判定 = lvi.SubItems(4).Text
                    End Select
                Case "設問基準"
                    Dim 設問基準 As DalrorioCloudService.設問基準 = 新QuestionData.設問基準.Where(
                        Function(x)
                            ' Matching on all four ID parts picks out the criterion the row was
                            ' built from.
                            Return x.問題ID = lvi.SubItems(0).Text.Split(".")(1) AndAlso x.設問ID = lvi.SubItems(0).Text.Split(".")(2) AndAlso x.設問判定ID = lvi.SubItems(0).Text.Split(".")(3) AndAlso x.設問基準ID = lvi.SubItems(0).Text.Split(".")(4)
                        End Function).FirstOrDefault
                    Select Case lvi.SubItems(2).Text
                        Case "Argments判定"
                            設問基準.Argments判定 = lvi.SubItems(4).Text
                        Case "ArgmentsSetup"
                            設問基準.ArgmentsSetup = lvi.SubItems(4).Text
                        Case "ArgmentsRemove"
                            設問基準.ArgmentsRemove = lvi.SubItems(4).Text
                    End Select
                Case "設問設定"
                    Dim 設問設定 As DalrorioCloudService.設問設定 = 新QuestionData.設問設定.Where(
                        Function(x)
                            Return x.問題ID = lvi.SubItems(0).Text.Split(".")(1) AndAlso x.設問ID = lvi.SubItems(0).Text.Split(".")(2) AndAlso x.設問設定ID = lvi.SubItems(0).Text.Split(".")(3)
                        End Function).FirstOrDefault
                    Select Case lvi.SubItems(2).Text
                        Case "ArgmentsSetup"
                            設問設定.ArgmentsSetup = lvi.SubItems(4).Text
                        Case "ArgmentsRemove"
                            設問設定.ArgmentsRemove = lvi.SubItems(4).Text
                        Case "ArgmentsSetupRemove"
                            設問設定.ArgmentsSetupRemove = lvi.SubItems(4).Text
                    End Select
            End Select
        Next

        ' Writing happens before the check, so a failed comparison only warns; the destination
        ' file already holds the new data.
        DataContractシリアル化(新QuestionData, インポート先フォルダパス)
        インポート元QuestionData = DataContract非シリアル化(Of QuestionData)(インポート元フォルダパス)


        ' The source is compared in its re-read, unmodified form against the data just written.
        If インポート_QuestionDataコンペア(インポート元QuestionData, 新QuestionData) = False Then
            MsgBox(インポート元科目ID & "→" & インポート先科目ID & "へのインポ―トが不適切です")
        End If
    End Sub

    ''' <summary>
    ''' Checks every subject against its source without changing any file, showing one message per
    ''' mismatch and a summary only when all pass.
    ''' </summary>
    Private Sub menu科目_インポート_QuestionDataコンペア_Click(sender As Object, e As EventArgs) Handles menu科目_インポート_QuestionDataコンペア.Click
        Dim ERROR_ As Boolean = False
        For Each 科目 As 科目 In Dalrorio.科目c
            Dim インポート先科目ID As String = 科目.科目ID
            ' Correspondence is indexed by destination ID here, the reverse direction of the
            ' ContainsValue lookup used for relations.
            Dim インポート元科目ID As String = Correspondence(インポート先科目ID)
            Dim インポート元フォルダパス As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート元科目ID & ".QuestionData.xml"
            Dim インポート先フォルダパス As String = Dalrorio.GetPath(DalrorioPath.QuestionData, "") & "\" & インポート先科目ID & ".QuestionData.xml"

            ' A missing source file ends the whole check at that subject, so later subjects are
            ' not checked and the all-clear message is not shown.
            If File.Exists(インポート元フォルダパス) = False Then
                MsgBox("インポート元科目のQuestionData.xmlが見つかりません")
                Exit Sub
            End If
            Dim インポート元QuestionData As QuestionData = DataContract非シリアル化(Of QuestionData)(インポート元フォルダパス)
            Dim インポート先QuestionData As QuestionData = DataContract非シリアル化(Of QuestionData)(インポート先フォルダパス)

            If インポート_QuestionDataコンペア(インポート元QuestionData, インポート先QuestionData) = False Then
                MsgBox(インポート元科目ID & "→" & インポート先科目ID & "へのインポ―トが異常です")
                ERROR_ = True
            End If
        Next
        ' The all-clear appears only when the loop ran to its end and no subject failed the
        ' comparison.
        If ERROR_ = False Then
            MsgBox("すべての科目が正常です")
        End If
    End Sub
End Class
