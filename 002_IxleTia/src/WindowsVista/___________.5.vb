' Simulates a drag and drop between two list boxes: Setup fills ListBoxFrom with three values, a
' mouse press there starts a drag, and a drop on ListBoxTo moves the selected item across. 判定
' counts ListBoxTo, so the task is done when all three items have arrived.
Namespace WindowsVista
Public Class ドラッグアンドドロップ
    Inherits Simulation基準

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.ドラッグアンドドロップ"
        m_ArgmentsPattern判定 = ""
        ' Setup parses Argments against this pattern and reads items 0 to 2 of the result, so
        ' three values are expected.
        m_ArgmentsPatternSetup = "ByVal 項目1 As Integer, ByVal 項目2 As Integer, ByVal 項目3 As Integer"


        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

        Dim dArgments As ArrayList
        dArgments = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        Me.ListBoxFrom.Items.Add(dArgments.Item(0))
        Me.ListBoxFrom.Items.Add(dArgments.Item(1))
        Me.ListBoxFrom.Items.Add(dArgments.Item(2))

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        If Me.ListBoxTo.Items.Count = 3 Then
            Return ""
        Else
            Return "ドラッグ & ドロップ"
        End If

    End Function

    Private Sub ListBoxFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxFrom.MouseDown
        Me.ListBoxFrom.DoDragDrop("", DragDropEffects.All)
    End Sub

    Private Sub ListBoxTo_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBoxTo.DragDrop
        If Me.ListBoxFrom.SelectedItem Is Nothing Then
            Return
        End If
        ' The item is added before it is removed, because removing it from ListBoxFrom would
        ' change that box's SelectedItem.
        Me.ListBoxTo.Items.Add(Me.ListBoxFrom.SelectedItem)
        Me.ListBoxFrom.Items.Remove(Me.ListBoxFrom.SelectedItem)
    End Sub

    Private Sub ListBoxTo_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBoxTo.DragEnter
        e.Effect = DragDropEffects.All
    End Sub
End Class
End Namespace
