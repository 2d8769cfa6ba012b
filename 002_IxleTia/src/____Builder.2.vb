''' <summary>
''' A Windows Forms editor for one 設問判定 record, identified by three keys passed to the constructor.
''' The form keeps only the keys, and each use of the 設問判定 property looks the record up again. On
''' load it fills the ID labels and comment box and builds the 設問基準 list. The add, delete and toggle
''' buttons change the 設問基準c collection and then rebuild the list through list設問基準再描画. Editing a row
''' opens a modal 設問基準Builder, and closing first refreshes the owning 設問Builder's list.
''' </summary>
Public Class 設問判定Builder
    Private m_Keys() As Object
    Private Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Keys must be an Object array whose first three elements are the 問題ID, 設問ID and 設問判定ID in
    ''' that order.
    ''' </summary>
    Public Sub New(ByVal Keys As Object)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_Keys = CType(Keys, Object())
    End Sub
    Private ReadOnly Property 設問判定() As 設問判定
        Get
            ' The lookup chain runs again on every access, so a key that matches no record fails
            ' at this line rather than in the constructor.
            Return Dalrorio.問題c.FindBy問題ID(CInt(m_Keys(0))).設問c.FindBy設問ID(CInt(m_Keys(1))).設問判定c.FindBy設問判定ID(CInt(m_Keys(2)))
        End Get
    End Property

#Region "フォームロード"
    Private Sub frm_設問判定Builder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        ' x = 幅 - Width + 2 and y = 高さ - Height + 3 - taskbar height.
        Me.Location = New Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10) - 画面情報.タスクバーの高さ)

        '↓コントロール描画
        Me.lbl問題ID.Text = CStr(Me.設問判定.問題ID)
        Me.lbl設問ID.Text = CStr(Me.設問判定.設問ID)
        Me.lbl設問判定ID.Text = CStr(Me.設問判定.設問判定ID)
        Me.txt判定コメント.Text = Me.設問判定.判定コメント
        For Each 範囲 As 設問基準 In Me.設問判定.設問基準c
            Me.list設問基準.Items.Add(CStr(範囲.設問基準ID))
        Next

        Me.list設問基準.Columns.Clear()
        Me.list設問基準.Columns.Add("設問基準ID", 100, HorizontalAlignment.Left)
        Me.list設問基準.Columns.Add("Office基準ID", 300, HorizontalAlignment.Left)
        Me.list設問基準.Columns.Add("無効", 40, HorizontalAlignment.Center)

        Me.list設問基準再描画()
        '↑コントロール描画
    End Sub
    ''' <summary>
    ''' Rebuilds every row from the collection in the column order ID, Office基準ID, 無効, leaving a
    ''' subitem blank when Office基準Factory() returns Nothing or the row is not 無効.
    ''' </summary>
    Public Sub list設問基準再描画()
        Me.list設問基準.Items.Clear()
        For Each 範囲 As 設問基準 In Me.設問判定.設問基準c
            Dim lvi As New ListViewItem(CStr(範囲.設問基準ID))
            If 範囲.Office基準Factory() IsNot Nothing Then lvi.SubItems.Add(範囲.Office基準ID) Else lvi.SubItems.Add("")
            If 範囲.無効 Then lvi.SubItems.Add("無効") Else lvi.SubItems.Add("")
            Me.list設問基準.Items.Add(lvi)
        Next
    End Sub
#End Region


    Private Sub btn設問判定登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn設問判定登録.Click
        Me.設問判定.判定コメント = Me.txt判定コメント.Text
        Me.設問判定.更新()

    End Sub

    Private Sub 閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 閉じる.Click
        ' The owner's list is redrawn before the form closes, and Owner must be a 設問Builder for
        ' this cast and call to succeed.
        CType(Me.Owner, 設問Builder).list設問判定再描画()
        Me.Close()
        MyBase.Dispose()

    End Sub
    '編集ボタンを押した時にBuilder呼び出し。列選択ダブルクリックでも呼ばれる
    Private Sub btn設問基準編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn設問基準編集.Click, list設問基準.DoubleClick
        '↓設問列が選択されていない場合
        If Me.list設問基準.SelectedItems.Count = 0 Then
            MsgBox("設問基準を選択してください", MsgBoxStyle.OkOnly, "編集")
            Return
        End If
        '↓呼び出し
        Dim Builder As New 設問基準Builder(New Object() {Me.m_Keys(0), Me.m_Keys(1), Me.m_Keys(2), Integer.Parse(list設問基準.SelectedItems(0).Text)})
        Builder.Owner = Me
        Builder.ShowDialog()
    End Sub

    Private Sub btn設問基準新規_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn設問基準新規.Click
        Me.設問判定.設問基準c.Add()
        Me.list設問基準再描画()
    End Sub

    Private Sub btn設問基準削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn設問基準削除.Click
        If Me.list設問基準.SelectedItems.Count = 0 Then
            MsgBox("設問基準を選択してください", MsgBoxStyle.OkOnly, "削除")
            Return
        End If
        ' Only the first selected row is removed, and its ID is passed as the row text rather than
        ' as an Integer.
        Me.設問判定.設問基準c.Remove(New Object() {Me.設問判定.問題ID, Me.設問判定.設問ID, Me.設問判定.設問判定ID, Me.list設問基準.SelectedItems(0).Text})
        Me.list設問基準再描画()
    End Sub

    Private Sub btn判定無効_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn判定無効.Click
        If Me.list設問基準.SelectedItems.Count = 0 Then
            MsgBox("設問基準を選択してください", MsgBoxStyle.OkOnly, "無効")
            Return
        End If
        ' Each selected row is flipped separately, so if one row is 無効 and another is not, the two
        ' states swap.
        For Each item As ListViewItem In Me.list設問基準.SelectedItems
            With Me.設問判定.設問基準c.FindBy設問基準ID(CInt(item.Text))
                .無効 = Not .無効
            End With
        Next
        Me.list設問基準再描画()
    End Sub
End Class
