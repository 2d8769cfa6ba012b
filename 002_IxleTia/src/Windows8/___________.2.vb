' Asks the user to drag three items from one list box to another. Setup fills ListBoxFrom from
' three parsed arguments. A mouse press on it starts a drag carrying an empty string, and the drop
' handler moves whichever item is selected in ListBoxFrom, so the payload itself is never read. 判定
' reports done once ListBoxTo holds exactly three items.
Namespace Windows8
Public Class ドラッグアンドドロップ

#Region " Form をビルトイン版の動作と変更する方法の CODE "

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ドラッグアンドドロップ"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "ByVal 項目1 As Integer, ByVal 項目2 As Integer, ByVal 項目3 As Integer"

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        ' Items 0 to 2 are read, so the parsed list must hold at least three values.
        Dim ArgmentsList As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        ListBoxFrom.Items.Add(ArgmentsList.Item(0))
        ListBoxFrom.Items.Add(ArgmentsList.Item(1))
        ListBoxFrom.Items.Add(ArgmentsList.Item(2))
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If ListBoxTo.Items.Count = 3 Then
            Return ""
        Else
            Return "ドラッグ & ドロップ"
        End If
    End Function
#End Region

#Region " 基準の動作部分 CODE "
    Private Sub ListBoxFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles ListBoxFrom.MouseDown
        ListBoxFrom.DoDragDrop("", DragDropEffects.All)
    End Sub
    Private Sub ListBoxTo_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles ListBoxTo.DragDrop
        ' A drop with no selection in ListBoxFrom adds nothing.
        If ListBoxFrom.SelectedItem Is Nothing Then
            Exit Sub
        End If
        ListBoxTo.Items.Add(ListBoxFrom.SelectedItem)
        ListBoxFrom.Items.Remove(ListBoxFrom.SelectedItem)
    End Sub
    Private Sub ListBoxTo_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
    Handles ListBoxTo.DragEnter
        e.Effect = DragDropEffects.All
    End Sub
#End Region

End Class
End Namespace
