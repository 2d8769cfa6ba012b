' Walks the shutdown path through six slides. Hovering a right-hand screen corner opens the charm
' bar, and hovering the bar shows the next slide. Clicks on 設定, 電源 and シャットダウン then advance to the
' final slide. MouseMove handles slides 0 and 1, and MouseDown handles slides 2 to 4. Any move or
' click outside the charm bar returns to slide 0, and reaching slide 5 sets the flag that 判定
' reports.
Namespace Windows8
Public Class Windows8の終了
    ''' <summary>
    ''' Set only by the シャットダウン click. Slide 5 has no areas and no case in either handler, so this
    ''' state is final.
    ''' </summary>
    Private m_Windows8の終了 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows8.Windows8の終了"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '全てのスライドの構成を作る
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        ' Slide 5 gets no areas below: it is the end state, and neither mouse handler has a case
        ' for it.
        Me.ステージ.スライドc.Add(New スライド(5))

        'スライド[0]
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("画面右下", エリア.エリアState.オフ))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("画面右上", エリア.エリアState.オフ))

        'スライド[1]
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("チャームバー", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("チャームバー外", エリア.エリアState.オフ))

        'スライド[2]
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("設定", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("チャームバー外", エリア.エリアState.オフ))

        'スライド[3]
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("電源", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("チャームバー外", エリア.エリアState.オフ))

        'スライド[4]
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("シャットダウン", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("チャームバー外", エリア.エリアState.オフ))

        '初期状態をセット
        Me.m_Windows8の終了 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)
    End Sub

    ''' <summary>
    ''' An empty string means success; otherwise the simulation's name is returned. Argments is
    ''' unused, matching the empty pattern set in 初期設定.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If Me.m_Windows8の終了 = True Then
            Return ""
        End If

        Return "Windows8の終了"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            ' Slides 0 and 1 react only to pointer movement, so clicks there do nothing.
            Case 0

            Case 1

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "設定"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                    Case "チャームバー外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "電源"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()

                    Case "チャームバー外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "シャットダウン"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        Me.m_Windows8の終了 = True

                    Case "チャームバー外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Does not call the base handler. Only slides 0 and 1 are handled, so once slide 2 is shown,
    ''' moving the pointer no longer changes the slide. For example, reaching 画面右下 shows slide 1,
    ''' entering チャームバー shows slide 2, and further movement is then ignored until a click.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画面右下"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                    Case "画面右上"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "チャームバー"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                    ' Leaving the charm bar area before entering it falls back to slide 0, so a
                    ' corner must be hovered again.
                    Case "チャームバー外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
