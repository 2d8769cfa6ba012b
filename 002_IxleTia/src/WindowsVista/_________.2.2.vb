' Simulates following a link: slide 0 holds the リンク area, and clicking it shows slide 1 and
' completes the task, while 戻る on slide 1 returns to slide 0 for another look. 判定 reports
' completion from the flag, and MouseMove swaps in a hand cursor over the link.
Namespace WindowsVista
Public Class リンク先へジャンプ
    Inherits Simulation基準

    Private m_リンク先へジャンプ As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.リンク先へジャンプ"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        m_リンク先へジャンプ = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        ' An empty string signals that the link was followed; otherwise the step name is returned.
        If m_リンク先へジャンプ = True Then
            Return ""
        Else
            Return "リンク先へジャンプ"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        ' Set on the forward click; returning with 戻る keeps it True.
                        m_リンク先へジャンプ = True
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select

    End Sub

    Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        ' Only slide 0's リンク area gets the hand cursor. Elsewhere, including all of slide 1, the
        ' default cursor is restored so the hand does not stick after the pointer leaves the link.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        Cursor = Cursors.Hand
                    Case Else
                        Cursor = Cursors.Default
                End Select
            Case Else
                Cursor = Cursors.Default
        End Select

    End Sub

End Class
End Namespace
