' Simulates typing an address into a browser. Setup takes the start and target addresses, puts the
' start address in the text box and scales the box. Pressing Enter with exactly the target address
' hides the box, shows slide 1 and records success; the 戻る area on slide 1 restores the start
' state.
Namespace Windows8
Public Class アドレスの指定
    Inherits Simulation基準

    Private m_リンク元アドレス As String
    Private m_リンク先アドレス As String

    Private m_アドレスの指定 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.アドレスの指定"
        m_ArgmentsPattern判定 = ""
        ' Setup reads its arguments in this order: the start address first, then the target
        ' address.
        m_ArgmentsPatternSetup = "リンク元アドレス As String, リンク先アドレス As String"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        m_アドレスの指定 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        ' ArgmentsAL(0) is the start address and ArgmentsAL(1) the target, following the pattern
        ' order set in 初期設定.
        Dim ArgmentsAL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        m_リンク元アドレス = ArgmentsAL(0)
        m_リンク先アドレス = ArgmentsAL(1)

        txtアドレス.Text = m_リンク元アドレス
        ' Converts the text box's location and size to the app's current scale.
        Dalrorio.App倍率変換(txtアドレス.Location, txtアドレス.Size)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_アドレスの指定 Then Return ""
        Return "アドレスの指定"
    End Function

#Region "View Events"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' Going back restores the text box and slide 0 but leaves the success flag
                        ' set.
                        txtアドレス.Text = m_リンク元アドレス
                        txtアドレス.Visible = True
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select

    End Sub

#End Region

    Private Sub txtアドレス_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtアドレス.KeyDown
        ' Key value 13 is Enter; an address that does not match the target exactly leaves
        ' everything unchanged.
        If e.KeyValue = 13 Then
            If txtアドレス.Text = m_リンク先アドレス Then
                txtアドレス.Visible = False
                ステージ.スライドc.SetCurrentスライド(1)
                ステージ.Show()
                m_アドレスの指定 = True
            End If
        End If
    End Sub
End Class
End Namespace
