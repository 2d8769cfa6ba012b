''' <summary>
''' Edits one 設問 record, found through the two keys given to the constructor, in a form that also
''' manages the record's 設問判定 and 設問設定 lists. The 設問 property repeats the lookup through
''' Dalrorio.問題c on every access, so each handler works on whatever record the collections hold at
''' that moment. Load fills the controls and list columns, then the two 再描画 methods rebuild the list
''' views from the record's collections. Every add, remove or toggle handler calls the matching 再描画
''' afterward. The edit buttons open child builder forms owned by this form, and closing asks the
''' owning 問題Builder to redraw its own list.
''' </summary>
Public Class 設問Builder
    Private Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Keys must hold at least two elements, because the 設問 property reads indexes 0 and 1.
    ''' </summary>
    Public Sub New(Keys As Object)
        InitializeComponent()
        m_Keys = Keys
    End Sub

    Private ReadOnly Property 設問 As 設問
        Get
            Return Dalrorio.問題c.FindBy問題ID(m_Keys(0)).設問c.FindBy設問ID(m_Keys(1))
        End Get
    End Property

    ''' <summary>
    ''' Index 0 is the 問題ID and index 1 the 設問ID that the 設問 property looks up.
    ''' </summary>
    Private m_Keys() As Object

    Private Sub frm_設問Builder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ' For example, with 画面情報.幅 = 1920 and Width = 400, x = 1920 - 402 = 1518; y is 画面情報.高さ
        ' minus (Height - 3) minus the タスクバーの高さ.
        Me.Location = New System.Drawing.Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10) - 画面情報.タスクバーの高さ)

        lbl問題ID.Text = Dalrorio.問題c.現在の問題.問題ID

        lbl設問ID.Text = 設問.設問ID

        ' i counts items across all skills, so it always equals the index the current task gets in
        ' the combo box.
        Dim i As Integer
        For Each 評価スキル1 As 評価スキル In Dalrorio.評価スキルc
            For Each 評価タスク1 As 評価タスク In 評価スキル1.評価タスクc
                cmb評価タスク.Items.Add(評価タスク1)
                ' When no task matches, SelectedIndex keeps its initial value; when several match,
                ' the last one stays selected.
                If 評価タスク1.評価スキルID = 設問.評価スキルID And 評価タスク1.評価タスクID = 設問.評価タスクID Then
                    cmb評価タスク.SelectedIndex = i
                End If
                i += 1
            Next
        Next

        txt基礎問題ID.Text = NothingToAnyValue(設問.基礎問題ID, 0)
        txt設問判定結合.Text = 設問.設問判定結合
        txtArg1.Text = 設問.Arg1
        txtArg2.Text = 設問.Arg2

        list設問判定.Columns.Clear()
        list設問判定.Columns.Add("設問判定ID", 100, HorizontalAlignment.Left)
        list設問判定.Columns.Add("判定コメント", 200, HorizontalAlignment.Left)
        list設問判定.Columns.Add("無効", 40, HorizontalAlignment.Center)

        list設問判定再描画()

        list設問設定.Columns.Clear()
        list設問設定.Columns.Add("設問設定ID", 100, HorizontalAlignment.Left)
        list設問設定.Columns.Add("Office設定ID", 300, HorizontalAlignment.Left)

        list設問設定再描画()
    End Sub

    ''' <summary>
    ''' The list is cleared and rebuilt in full, so it also picks up records added or removed
    ''' through the collection.
    ''' </summary>
    Public Sub list設問判定再描画()
        list設問判定.Items.Clear()

        For Each 設問判定1 As 設問判定 In 設問.設問判定c
            Dim lvi As New ListViewItem(CStr(設問判定1.設問判定ID))

            lvi.SubItems.Add(設問判定1.判定コメント)
            If 設問判定1.無効 Then
                lvi.SubItems.Add("無効")
            Else
                lvi.SubItems.Add("")
            End If

            list設問判定.Items.Add(lvi)
        Next
    End Sub


    Public Sub list設問設定再描画()
        list設問設定.Items.Clear()

        For Each 設問設定1 As 設問設定 In 設問.設問設定c
            Dim lvi As New ListViewItem(CStr(設問設定1.設問設定ID))

            ' A setting whose factory returns Nothing gets a row with only its ID column filled.
            If 設問設定1.Office設定Factory() IsNot Nothing Then
                lvi.SubItems.Add(設問設定1.Office設定ID)
            End If

            list設問設定.Items.Add(lvi)
        Next
    End Sub

    Private Sub btn設問登録_Click(sender As Object, e As EventArgs) Handles btn設問登録.Click
        Dim 基礎問題ID As Integer
        ' A blank or non-numeric entry returns here before any field is assigned, so the record
        ' stays unchanged.
        If Not Integer.TryParse(txt基礎問題ID.Text, 基礎問題ID) Then
            MsgBox("基礎問題IDには数値を入力してください", MsgBoxStyle.OkOnly, "登録")
            Exit Sub
        End If
        ' An empty combo text leaves the stored skill and task IDs as they were.
        If cmb評価タスク.Text <> "" Then
            設問.評価スキルID = cmb評価タスク.SelectedItem.評価スキルID
            設問.評価タスクID = cmb評価タスク.SelectedItem.評価タスクID
        End If
        設問.基礎問題ID = 基礎問題ID
        設問.設問判定結合 = txt設問判定結合.Text
        設問.Arg1 = txtArg1.Text
        設問.Arg2 = txtArg2.Text

        設問.更新()
    End Sub

    Private Sub 閉じる_Click(sender As Object, e As EventArgs) Handles 閉じる.Click
        ' DirectCast throws if the owner is not a 問題Builder. The owner's list is refreshed before
        ' this form closes.
        DirectCast(Me.Owner, 問題Builder).list設問再描画()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btn設問判定新規_Click(sender As Object, e As EventArgs) Handles btn設問判定新規.Click
        設問.設問判定c.Add()
        list設問判定再描画()
    End Sub

    Private Sub btn設問判定編集_Click(sender As Object, e As EventArgs) Handles btn設問判定編集.Click, list設問判定.DoubleClick
        If list設問判定.SelectedItems.Count = 0 Then
            MsgBox("設問判定を選択してください", MsgBoxStyle.OkOnly, "編集")
            Exit Sub
        End If
        ' The third key is the 設問判定ID, parsed from the first column of the first selected row.
        Dim f As New 設問判定Builder(New Object() {m_Keys(0), m_Keys(1), Integer.Parse(list設問判定.SelectedItems(0).Text)})
        f.Owner = Me
        f.Show()
    End Sub

    Private Sub btn設問判定削除_Click(sender As Object, e As EventArgs) Handles btn設問判定削除.Click
        If list設問判定.SelectedItems.Count = 0 Then
            MsgBox("設問判定を選択してください", MsgBoxStyle.OkOnly, "削除")
            Exit Sub
        End If
        設問.設問判定c.Remove(New Object() {設問.問題ID, 設問.設問ID, list設問判定.SelectedItems(0).Text})
        list設問判定再描画()
    End Sub

    Private Sub btn設問設定新規_Click(sender As Object, e As EventArgs) Handles btn設問設定新規.Click
        設問.設問設定c.Add()
        list設問設定再描画()
    End Sub

    Private Sub btn設問設定編集_Click(sender As Object, e As EventArgs) Handles btn設問設定編集.Click, list設問設定.DoubleClick
        If list設問設定.SelectedItems.Count = 0 Then
            MsgBox("設問設定を選択してください", MsgBoxStyle.OkOnly, "編集")
            Exit Sub
        End If
        ' Unlike the 判定 editor, the third key is passed as the row's text, not as a parsed
        ' integer.
        Dim f設問設定Builder As New 設問設定Builder(New Object() {設問.問題ID, 設問.設問ID, list設問設定.SelectedItems(0).Text})
        f設問設定Builder.Owner = Me
        f設問設定Builder.Show()
    End Sub


    Private Sub btn設問設定削除_Click(sender As Object, e As EventArgs) Handles btn設問設定削除.Click
        If list設問設定.SelectedItems.Count = 0 Then
            MsgBox("設問設定を選択してください", MsgBoxStyle.OkOnly, "削除")
            Exit Sub
        End If
        設問.設問設定c.Remove(New Object() {設問.問題ID, 設問.設問ID, list設問設定.SelectedItems(0).Text})
        list設問設定再描画()
    End Sub

    Private Sub btn判定無効_Click(sender As Object, e As EventArgs) Handles btn判定無効.Click
        If list設問判定.SelectedItems.Count = 0 Then
            MsgBox("設問判定を選択してください", MsgBoxStyle.OkOnly, "無効")
            Exit Sub
        End If

        ' Each selected row is flipped on its own, so a mixed selection swaps states row by row
        ' instead of becoming uniform.
        For Each 項目 As ListViewItem In list設問判定.SelectedItems
            Dim 設問判定1 As 設問判定 = 設問.設問判定c.FindBy設問判定ID(CInt(項目.Text))
            設問判定1.無効 = Not 設問判定1.無効
        Next

        list設問判定再描画()
    End Sub
End Class
