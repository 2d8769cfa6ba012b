' Sets up a drag-and-drop exercise between two list boxes. Setup fills ListBoxFrom with the three
' arguments, and each drop on ListBoxTo moves the selected item out of ListBoxFrom. 判定 returns an
' empty string once ListBoxTo holds exactly three items.
Namespace Windows7
Public Class ドラッグアンドドロップ

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.ドラッグアンドドロップ"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "ByVal 項目1 As Integer, ByVal 項目2 As Integer, ByVal 項目3 As Integer"

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim listArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        'FromListBoxにアイテムを追加する
        Me.ListBoxFrom.Items.Add(listArgments(0))
        Me.ListBoxFrom.Items.Add(listArgments(1))
        Me.ListBoxFrom.Items.Add(listArgments(2))

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        'Toの項目数が３の場合は成功とする
        If Me.ListBoxTo.Items.Count = 3 Then
            Return ""
        Else
            Return "ドラッグ & ドロップ"
        End If

    End Function

    Private Sub ListBoxFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxFrom.MouseDown
        ' The drag carries an empty string; the drop handler reads the selection from ListBoxFrom
        ' instead of the drag data.
        ListBoxFrom.DoDragDrop("", DragDropEffects.All)
    End Sub

    Private Sub ListBoxTo_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBoxTo.DragDrop
        ' Without a selection there is nothing to move, so the drop is ignored.
        If ListBoxFrom.SelectedItem Is Nothing Then
            Return
        End If
        '選択された項目を追加
        ListBoxTo.Items.Add(ListBoxFrom.SelectedItem)
        '選択された項目を削除
        ListBoxFrom.Items.Remove(ListBoxFrom.SelectedItem)
    End Sub

    Private Sub ListBoxTo_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBoxTo.DragEnter
        ' Accepting every effect on entry lets the DragDrop event fire on this list box.
        e.Effect = DragDropEffects.All
    End Sub
End Class
End Namespace
