''' <summary>スタートメニューのCAT関連メニュー：CAT環境設定、スクールを選んで開く研究開発ツール、スキルチェック結果の削除、習熟度分析</summary>
Partial Public Class frm_スタートメニュー

#Region " CAT環境設定 "
    ''' <summary>
    ''' Both the main CAT settings menu and the research-and-development one open the same settings
    ''' list, modal and owned by the start menu.
    ''' </summary>
    Private Sub menuCAT環境設定_Click(sender As Object, e As EventArgs) Handles menuCAT環境設定.Click, menu研究開発_CAT環境設定.Click
        Dim f = New CAT環境設定ツール
        f.ShowDialog(Me)
    End Sub
#End Region

#Region " 研究開発（スクール） "
    ''' <summary>CATログのあるスクールから1つ選ぶ（キャンセルはNothing）</summary>
    Private Function CATログのスクールを選ぶ() As Dictionary(Of String, String)
        ' s stays Nothing until the service answers; the school dialog treats Nothing as an empty
        ' list.
        Dim s As psService.スクール() = Nothing
        Dim sr As New ServiceClientRun
        ' Each ServiceClientRunException is swallowed and the download is run again, so the dialog
        ' below only opens once GetスクールForCATログ分析 has returned.
        Do
            Try
                s = sr.RunFunc1(Of String, psService.スクール())(AddressOf psApp.Service.GetスクールForCATログ分析, "50001", "スクールをダウンロードしています")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        ' Using disposes the dialog after its choice has been read into the dictionary.
        Using d As New スクール選択(s)
            ' Any result but OK gives Nothing, including an OK with no school selected, which
            ' スクール選択.OnFormClosing turns into Cancel.
            If d.ShowDialog(Me) <> DialogResult.OK Then Return Nothing
            ' A one-entry dictionary keyed by スクールID with スクール名 as value, the form in which each
            ' research tool below receives its school.
            Return New Dictionary(Of String, String) From {{d.スクール.スクールID, d.スクール.スクール名}}
        End Using
    End Function

    Private Sub menu研究開発_CAT可視化ツール_スクール_Click(sender As Object, e As EventArgs) Handles menu研究開発_CAT可視化ツール_スクール.Click
        ' Each school tool asks for the school first and the log display kind second; either a
        ' cancelled school or 表示しない ends the handler without opening the tool.
        Dim dicスクール = CATログのスクールを選ぶ()
        If dicスクール Is Nothing Then Exit Sub
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        Dim f As New CAT可視化ツール(CATManager.Invoker区分.研究開発_スクール, ログ表示方法, "50001", Nothing, dicスクール, Nothing, Nothing)
        f.ShowDialog()
    End Sub

    Private Sub menu研究開発_CATサマリーツール_スクール_Click(sender As Object, e As EventArgs) Handles menu研究開発_CATサマリーツール_スクール.Click
        Dim dicスクール = CATログのスクールを選ぶ()
        If dicスクール Is Nothing Then Exit Sub
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        Dim f As New CATサマリーツール(CATManager.Invoker区分.研究開発_スクール, ログ表示方法, "50001", dicスクール, Nothing)
        f.ShowDialog()
    End Sub

    Private Sub menu研究開発_CATログ分析_スクール_Click(sender As Object, e As EventArgs) Handles menu研究開発_CATログ分析_スクール.Click
        Dim dicスクール = CATログのスクールを選ぶ()
        If dicスクール Is Nothing Then Exit Sub
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        Dim f As New CATログ分析ツール(CATManager.Invoker区分.研究開発_スクール, ログ表示方法, "50001", Nothing, dicスクール, Nothing, Nothing)
        f.ShowDialog()
    End Sub

    Private Sub menu研究開発_CAL分析ツール_スクール_Click(sender As Object, e As EventArgs) Handles menu研究開発_CAL分析ツール_スクール.Click
        Dim dicスクール = CATログのスクールを選ぶ()
        If dicスクール Is Nothing Then Exit Sub
        Dim ログ表示方法 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub
        ' Unlike the other three tools, CAL分析ツール takes no Invoker区分; it receives False, the
        ' school, the display kind and "50001".
        Dim f As New CAL分析ツール(False, dicスクール, ログ表示方法, "50001")
        f.ShowDialog()
    End Sub
#End Region

#Region " オプション・開発ツール "
    ''' <summary>スタートアップスキルチェックの結果（サマリー）と実施回数を消し、次の起動でまた案内する</summary>
    Private Sub menuスタートアップスキルアップ結果を削除_Click(sender As Object, e As EventArgs) Handles menuスタートアップスキルアップ結果を削除.Click
        ' Only OK continues; Cancel leaves both the file and the counters untouched.
        If MsgBox("スタートアップスキルチェックの結果を削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        Dim f = Dalrorio.GetPath(DalrorioPath.AdminData) & "\TestResultSummryItem.xml"
        ' A missing summary file is not an error: the count and the flag below are reset either
        ' way.
        If IO.File.Exists(f) Then IO.File.Delete(f)
        Dalrorio.スタートアップスキルチェック実施回数 = 0
        Dalrorio.スタートアップスキルチェック表示しない = False
    End Sub

    ''' <summary>インストールしている科目ごとの習熟度A・B・Cの問題数</summary>
    Private Sub menu習熟度分析_Click(sender As Object, e As EventArgs) Handles menu習熟度分析.Click
        ' Each row is an object array in the column order given to CAT分析結果 below.
        Dim rows As New List(Of Object())
        For Each k As 科目 In Dalrorio.科目c
            ' A subject whose 習熟度構成取得 throws is logged with its ID and left out, so one bad
            ' subject does not stop the rest.
            Try
                Dim c = k.習熟度c.習熟度構成取得()
                ' With no 科目マスター the name cell is Nothing rather than an exception.
                rows.Add({k.科目ID, k.科目マスター?.科目名, c.習熟度A, c.習熟度B, c.習熟度C})
            Catch ex As Exception
                エラーを記録する(ex, k.科目ID)
            End Try
        Next
        Dim f = New CAT分析結果("習熟度分析", {"科目ID", "科目名", "A", "B", "C"}, rows)
        f.ShowDialog(Me)
    End Sub
#End Region
End Class

''' <summary>CATログのあるスクールから1つ選ぶ</summary>
Public Class スクール選択
    Inherits Form
    ''' <summary>
    ''' DisplayMember shows each school's スクール名 while the item itself stays the psService.スクール
    ''' object.
    ''' </summary>
    Private lst As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "スクール名"}
    Public ReadOnly Property スクール As psService.スクール
        Get
            ' Nothing when no row is selected, which only happens when the list is empty.
            Return DirectCast(lst.SelectedItem, psService.スクール)
        End Get
    End Property

    Public Sub New(ByVal スクールc As psService.スクール())
        Text = "スクール選択"
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(360, 300)
        Dim ok = New Button With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
        ' A Nothing array becomes an empty list; preselecting the first school lets OK or Enter
        ' return it without a click.
        lst.Items.AddRange(If(スクールc, {}))
        If lst.Items.Count > 0 Then lst.SelectedIndex = 0
        Controls.AddRange({lst, ok})
        AcceptButton = ok
        ' A double-click closes with OK only on a selected item.
        AddHandler lst.DoubleClick, Sub() If lst.SelectedItem IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' OK with nothing selected (an empty list) becomes Cancel here, before the base closing
        ' logic runs, so the caller sees a cancel and not a Nothing school.
        If DialogResult = DialogResult.OK AndAlso lst.SelectedItem Is Nothing Then DialogResult = DialogResult.Cancel
        MyBase.OnFormClosing(e)
    End Sub
End Class

''' <summary>CAT環境設定（スクール・コースごと、スクールなし＝共通）の一覧と編集</summary>
Public Class CAT環境設定ツール
    Inherits ps一覧ツールBase

    Public Sub New()
        ' These headers must stay in the same order as the values AddRow receives in 再読み込み.
        MyBase.New("CAT環境設定", "ID", "スクールID", "コースID", "終了方法_項目数", "項目数", "終了方法_収束値", "収束値", "終了方法_試験時間", "試験時間_分", "直前能力継承有効", "D")
        AddButton("追加", Sub()
                            Dim 元 = Selected(Of psService.CAT環境設定)().FirstOrDefault
                            ' A new setting starts as: D = 1, ending after 25 items, with
                            ' convergence and time endings off.
                            Dim s As New psService.CAT環境設定 With {.D = 1, .終了方法_項目数 = True, .項目数 = 25, .終了方法_収束値 = False, .終了方法_試験時間 = False}
                            ' With a row selected, the new setting is passed together with that
                            ' row to プロパティ値をコピーする.
                            If 元 IsNot Nothing Then CommonCode.プロパティ値をコピーする(s, 元)
                            ' InputBox returns "" both for an empty entry and for Cancel, so a
                            ' cancel also registers a common setting.
                            s.スクールID = InputBox("スクールID（空欄：共通）を入力してください", Text)
                            scr.RunFunc1(Of psService.CAT環境設定, psService.CAT環境設定)(AddressOf psApp.Service.AddCAT環境設定, s, "登録しています")
                            再読み込み()
                        End Sub)
        AddButton("保存", Sub()
                            ' One UpdateCAT環境設定 call per selected row, then a reload from the
                            ' service.
                            For Each s In Selected(Of psService.CAT環境設定)()
                                scr.RunSub1(Of psService.CAT環境設定)(AddressOf psApp.Service.UpdateCAT環境設定, s, "更新しています")
                            Next
                            再読み込み()
                        End Sub)
        AddButton("CSV出力", Sub() CSV出力("CAT環境設定"))
    End Sub

    Protected Overrides Sub 再読み込み()
        ' Clearing first keeps a reload from duplicating rows.
        lv.Items.Clear()
        ' A Nothing result from GetCAT環境設定All lists no rows instead of failing.
        For Each s In If(scr.RunFunc(Of psService.CAT環境設定())(AddressOf psApp.Service.GetCAT環境設定All, "取得しています"), {})
            AddRow(s, s.CAT環境設定ID, s.スクールID, s.コースID, s.終了方法_項目数, s.項目数, s.終了方法_収束値, s.収束値, s.終了方法_試験時間, s.試験時間_分, s.直前能力継承有効, s.D)
        Next
    End Sub
End Class
