' Simulates refreshing a home page: clicking 更新 on slide 0 shows slide 1, marks the task done and
' confirms with a message box, and any click on slide 1 returns to slide 0. 判定 reports completion
' from the flag.
Namespace WindowsVista
Public Class ホームページの更新
    Inherits Simulation基準

    Private m_ホームページの更新 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.ホームページの更新"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("更新", エリア.エリアState.オフ))

        m_ホームページの更新 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        If m_ホームページの更新 = True Then
            Return ""
        Else
            Return "ホームページの更新"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "更新"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        ' The slide change and the flag happen before MsgBox, which waits for the
                        ' user to dismiss it.
                        m_ホームページの更新 = True
                        MsgBox("ホームページを更新しました")
                End Select
            ' Slide 1 has no areas, so any click on it, wherever it lands, goes back to slide 0
            ' while the flag stays True.
            Case 1
                ステージ.スライドc.SetCurrentスライド(0)
                ステージ.Show()
        End Select

    End Sub

End Class
End Namespace
