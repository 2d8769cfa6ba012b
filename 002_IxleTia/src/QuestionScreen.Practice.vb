''' <summary>
''' The question screen's keys, context menu, premium links (study plan, ranking), the review run,
''' the staff tools (question map, window presets) and the look of its small picture buttons.
''' </summary>
Partial Public Class frm_問題

    ''' <summary>
    ''' The shortcuts of the global hotkeys (Ctrl+Alt+key, keys from the user's settings) while the
    ''' question screen itself has the keyboard (KeyPreview).
    ''' </summary>
    Private Sub frm_問題_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If Not Dalrorio.ショートカットキー有効 OrElse Not e.Control OrElse Not e.Alt OrElse Dalrorio.問題c.問題準備中 Then Exit Sub
        Select Case CInt(e.KeyCode)
            Case Dalrorio.ショートカットキー_デモと解説 : If 解説.Enabled Then 解説_Click(Nothing, Nothing)
            Case Dalrorio.ショートカットキー_リセット : リセット_Click(Nothing, Nothing)
            Case Dalrorio.ショートカットキー_判定 : 次へ_Click(Nothing, Nothing)
            Case Else : Exit Sub
        End Select
        e.Handled = True
    End Sub

    ''' <summary>The question text's menu: copy needs text; detaching shows checked while the panel is detached.</summary>
    Private Sub contextQuestion_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles contextQuestion.Opening
        menuコピー.Enabled = 問題文.Text <> ""
        menu操作ボタンを切り離す.Checked = 切り離しボタン IsNot Nothing
    End Sub

#Region "プレミアム"
    Private Sub llbl学習計画_Click(ByVal sender As Object, ByVal e As EventArgs) Handles llbl学習計画.Click
        ' As on the index screen: a study plan needs a course.
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(GetResourceString("r170127150220510", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim dlg As New ps学習計画
        dlg.ShowDialog(Me)
    End Sub

    Private Sub llblランキング_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles llblランキング.LinkClicked
        ' As on the index screen, for the subject studied.
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(GetResourceString("r161115173424597", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim dlg As New psランキング(Dalrorio.科目.科目ID)
        dlg.ShowDialog(Me)
    End Sub
#End Region

    ''' <summary>
    ''' 終了's menu: leaves the run like 終了 and starts a new one in 復習モード on the questions answered
    ''' wrong in this run (StartUp opens the question screen again).
    ''' </summary>
    Private Sub menu復習_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu復習.Click
        Dim 復習する問題 = Dalrorio.問題c.Where(Function(x) Not x.関連問題かどうか AndAlso x.不正解あり).ToList
        If 復習する問題.Count = 0 Then
            MsgBox("この学習で不正解だった問題はありません。", MsgBoxStyle.Information)
            Exit Sub
        End If
        メインメニューへ戻る(False)
        Dalrorio.学習.学習モード = 学習モード区分.復習モード
        Dalrorio.問題c.Clear()
        Dalrorio.問題c.AddRange(復習する問題)
        Dalrorio.学習.学習開始(-1)
        次の画面遷移区分 = 画面遷移区分.問題
    End Sub

#Region "スタッフ"
    Private Sub menu問題マップ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu問題マップ.Click
        Dim f As New 問題マップ
        f.Owner = Me
        f.Show()
    End Sub

    Private Sub menu随時処理_Click(ByVal sender As Object, ByVal e As EventArgs) Handles menu随時処理.Click
        Dim f As New 随時処理
        f.Show()
    End Sub
#End Region

#Region "画像ボタン"
    ''' <summary>Minimizes the question screen (its tooltip), or restores it.</summary>
    Private Sub 復元最小化_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 復元最小化.Click
        WindowState = If(WindowState = FormWindowState.Minimized, FormWindowState.Normal, FormWindowState.Minimized)
    End Sub

    Private Sub 画像ボタン_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles 復元最小化.MouseHover, 操作ボタンを切り離す.MouseHover
        DirectCast(sender, Control).BackColor = Color.Aqua
    End Sub

    ''' <summary>Back to the colour of a related question or the usual one (as frm_切り離しボタン sets them).</summary>
    Private Sub 復元最小化_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles 復元最小化.MouseLeave
        復元最小化.BackColor = If(Dalrorio.問題c.現在の問題.関連問題かどうか, DalrorioSettings.KanrenBackColor, DalrorioSettings.DefaultBackColor)
    End Sub

    Private Sub 操作ボタンを切り離す_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles 操作ボタンを切り離す.MouseLeave
        操作ボタンを切り離す.BackColor = If(Dalrorio.問題c.現在の問題.関連問題かどうか, DalrorioSettings.KanrenBackColor, DalrorioSettings.BaseColor3)
    End Sub
#End Region

End Class

''' <summary>
''' The staff's map of the run: each question (出題順, ID, 学習内容) with its sub-questions, their
''' judgements (comment) and criteria (Office基準ID and arguments) and settings; the current one opened.
''' </summary>
Public Class 問題マップ
    Inherits Form

    Private ReadOnly tv As New TreeView With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "問題マップ"
        Size = New Size(520, 480)
        Controls.Add(tv)
        For Each q In Dalrorio.問題c
            Dim n = tv.Nodes.Add(q.出題順 & ". (" & q.問題ID & ") " & q.学習内容)
            For Each k As 設問 In q.設問c
                Dim nk = n.Nodes.Add("設問" & k.設問ID)
                For Each s As 設問設定 In k.設問設定c
                    nk.Nodes.Add("設定 " & s.Office設定ID & "(" & s.ArgmentsSetup & ")")
                Next
                For Each h As 設問判定 In k.設問判定c
                    Dim nh = nk.Nodes.Add("判定" & h.設問判定ID & " " & h.判定コメント)
                    For Each b As 設問基準 In h.設問基準c
                        nh.Nodes.Add("基準 " & b.Office基準ID & "(" & b.Argments判定 & ")")
                    Next
                Next
            Next
            If q Is Dalrorio.問題c.現在の問題 Then
                n.ExpandAll()
                tv.SelectedNode = n
            End If
        Next
    End Sub
End Class
