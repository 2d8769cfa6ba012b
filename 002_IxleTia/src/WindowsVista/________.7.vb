' Simulates typing a search keyword: Setup fixes the expected keyword and places the text box. The
' task succeeds when the box holds exactly that keyword and the user clicks 検索 on slide 0 or
' presses Enter. Success hides the box, shows slide 1 and sets the flag read by 判定, and 戻る on
' slide 1 clears and reshows the box.
Namespace WindowsVista
Public Class キーワードの入力
    Inherits Simulation基準

    Private m_キーワードの入力 As Boolean
    Private m_キーワード As String

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.キーワードの入力"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "キーワード As String, Optional X As Integer = 203, Optional Y As Integer = 305, Optional W As Integer = 279, Optional H As Integer = 12"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("検索", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        m_キーワードの入力 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

        ' Values in A follow the order of the Setup pattern: the keyword first, then X, Y, W and H
        ' for the text box.
        Dim A = GetArgments(Argments, m_ArgmentsPatternSetup)

        m_キーワード = A(0)

        txtキーワード.Location = New Point(A(1), A(2))
        txtキーワード.Size = New Size(A(3), A(4))

        Dalrorio.App倍率変換(txtキーワード.Location, txtキーワード.Size)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        If m_キーワードの入力 = True Then
            Return ""
        Else
            Return "キーワードの入力"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索"
                        ' If the text does not match, the slide and the flag stay unchanged, so
                        ' the user can correct the entry and click again.
                        If txtキーワード.Text = m_キーワード Then
                            txtキーワード.Visible = False
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                            m_キーワードの入力 = True
                        End If
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' Clearing the box means the keyword must be typed again; the flag, once
                        ' True, is not reset.
                        txtキーワード.Text = ""
                        txtキーワード.Visible = True
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select

    End Sub

    Private Sub txtキーワード_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtキーワード.KeyDown
        '入力された文字が「Enter」キーかを調べます
        If e.KeyValue = Keys.Enter Then
            '「Enter」キーが押されている時の処理を記述する
            If txtキーワード.Text = m_キーワード Then
                ' These are the same steps as the 検索 click, so both ways of submitting reach slide
                ' 1 the same way.
                txtキーワード.Visible = False
                ステージ.スライドc.SetCurrentスライド(1)
                ステージ.Show()
                m_キーワードの入力 = True
            End If
        End If
    End Sub

End Class
End Namespace
