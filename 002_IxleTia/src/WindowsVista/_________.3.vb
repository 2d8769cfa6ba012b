' Simulates printing a web page as a click-through of six slides, where the learner clicks a named
' area on each slide to advance. The MouseDown handler switches on the current slide ID and moves
' to the next slide only when the click lands on that slide's expected area, redrawing through
' ステージ.Show. The final print click sets a private flag that 判定 reads to report completion.
Namespace WindowsVista
Public Class ホームページの印刷
    Inherits Simulation基準

    ''' <summary>
    ''' Becomes True only when 印刷 is clicked on slide 3; only 初期設定 sets it back to False.
    ''' </summary>
    Private m_ホームページの印刷 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.ホームページの印刷"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        'スライドの作成
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))

        'エリアの作成
        ステージ.スライドc(0).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("印刷プレビュー", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.m_ホームページの印刷 = False

        '初期スライドの設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Returns an empty string once printing is done, otherwise the task name as the
        ' outstanding item.
        If Me.m_ホームページの印刷 Then
            Return ""
        Else
            Return "ホームページの印刷"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Slide 5 gets no area and has no case below, so it is the end state where further clicks
        ' do nothing.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' The area under the click point selects the transition; any other name falls to
                ' Case Else and leaves the slide unchanged.
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "印刷プレビュー"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                ' Slide 3 is the only branch point: 印刷 completes the task and moves to slide 4,
                ' while キャンセル returns to slide 2 without setting the flag, so the learner must
                ' pass through slide 3 again.
                Select Case エリア名
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_ホームページの印刷 = True
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            ' Closing from slide 4 leads to slide 5, which does not change the completion flag.
            Case 4
                Dim エリア名 As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                Select Case エリア名
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                    Case Else
                End Select
        End Select

    End Sub

End Class
End Namespace
