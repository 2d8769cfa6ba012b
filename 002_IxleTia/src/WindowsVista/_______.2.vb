' Walks the user through restoring an item from the recycle bin as a chain of five slides. The bin
' area on slide 0 must be double-clicked, then the file on slide 1, the restore area on slide 2
' and the close area on slide 3 are clicked, each step moving to the next slide. 判定 reports the
' task name until the restore click on slide 2 sets the completion flag.
Namespace WindowsVista
Public Class ごみ箱から戻す
    Inherits Simulation基準

    ''' <summary>
    ''' Completion flag: becomes True only from the restore click on slide 2 and is read by 判定.
    ''' </summary>
    Private m_ごみ箱から戻す As Boolean

    ''' <summary>
    ''' Creates slides 0 to 4 and gives each of the first four one named area; slide 4 gets none and
    ''' is the end point of the sequence.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.ごみ箱から戻す"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("元に戻す", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        m_ごみ箱から戻す = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' An empty string means the task is done; otherwise the task name comes back as the one
    ''' outstanding item.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_ごみ箱から戻す Then
            Return ""
        Else
            Return "ごみ箱から戻す"
        End If
    End Function

    ''' <summary>
    ''' Acts as a state machine keyed on the current slide ID; a slide advances only when the area
    ''' under the pointer has that slide's expected name.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' A single click on the bin is ignored; only a double click (Clicks = 2)
                        ' opens slide 1.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        End If
                    Case Else

                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else

                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "元に戻す"

                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ' The task counts as done here, so the later close step on slide 3 is not
                        ' needed for 判定 to return empty.
                        m_ごみ箱から戻す = True
                    Case Else

                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else

                End Select
        End Select

    End Sub

End Class
End Namespace
