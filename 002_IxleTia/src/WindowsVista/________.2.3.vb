' Simulates returning to the previous page: the exercise opens on slide 1, whose 戻る area leads
' back to slide 0 and completes the task, while the リンク area on slide 0 goes forward to slide 1
' again. MouseMove shows a hand cursor over the link so it behaves like one on a web page, and 判定
' reports completion from the flag.
Namespace WindowsVista
Public Class 前のページへ戻る
    Inherits Simulation基準

    Private m_前のページへ戻る As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.前のページへ戻る"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        ' The flag is cleared here, and the exercise then begins on slide 1, the page already
        ' reached through the link, rather than on slide 0.
        m_前のページへ戻る = False

        ステージ.スライドc.SetCurrentスライド(1)

    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        If m_前のページへ戻る = True Then
            Return ""
        Else
            Return "前のページへ戻る"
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
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' Only the back click sets this; following the link again afterwards does
                        ' not clear it.
                        m_前のページへ戻る = True
                End Select
        End Select

    End Sub

    Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        ' The hand cursor appears only over リンク on slide 0; every other spot, and every other
        ' slide, gets the default cursor.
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
