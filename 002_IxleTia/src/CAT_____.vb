''' <summary>
''' Collects a class width, minimum and maximum for a graph and closes with OK only when all three
''' are numeric and the maximum exceeds the minimum. The defaults button closes with Yes, so the
''' caller can tell the two choices apart. Enter moves focus between controls and acts as apply from
''' the maximum field.
''' </summary>
Public Class CATグラフ設定
#Region "UI初期化"
    Private Sub CATグラフ設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AllControls設定(Me, {txt階級幅, txt最小値, txt最大値}, False)
        Me.Icon = DalrorioIcon
    End Sub
#End Region

    Private Sub btn適用_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn適用.Click
        If Not IsNumeric(txt階級幅.Text) Then
            MsgBox("階級幅が不適切です")
        ElseIf Not IsNumeric(txt最小値.Text) Then
            MsgBox("最小値が不適切です")
        ElseIf Not IsNumeric(txt最大値.Text) Then
            MsgBox("最大値が不適切です")
        ElseIf Double.Parse(txt最大値.Text) <= Double.Parse(txt最小値.Text) Then
            MsgBox("最大値は最小値より大きくなければなりません")
        Else
            ' Setting DialogResult closes a modal dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub 閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn閉じる.Click
        Me.Close()
    End Sub

    Private Sub btn既定値_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn既定値.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub psログイン_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter in the last field applies instead of moving focus.
            If Me.ActiveControl.Name = "txt最大値" Then
                btn適用_Click(Nothing, Nothing)
                Exit Sub
            End If

            '----Shiftキーを押しながらEnterを押すと逆順
            Dim state As Boolean = Not CBool(e.Modifiers = Keys.Shift)

            Me.SelectNextControl(Me.ActiveControl, state, True, True, True) 'フォーカス移動
            e.Handled = True
        End If
    End Sub

End Class
