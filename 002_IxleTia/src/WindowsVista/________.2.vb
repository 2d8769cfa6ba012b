' Simulates emptying the recycle bin as a set of slides, where mouse clicks on named areas move
' from slide to slide. 初期設定 builds seven slides and their areas, clears the completion flag and
' shows slide 0. MainPictureBox_MouseDown then routes each click by the current slide ID and the
' name of the area hit. Two paths finish the task: double-click → 空にする → はい (slides 0→2→3→5), or
' right-click → 空にする → はい (0→1→4→6). 判定 reads the flag that either はい sets.
Imports System.Windows.Forms

Imports IxleTia.Simulator

Namespace WindowsVista
Public Class ごみ箱を空にする

    ''' <summary>
    ''' Completion flag shared between the click handler, which sets it, and 判定, which reads it;
    ''' only 初期設定 resets it.
    ''' </summary>
    Private m_ごみ箱を空にする As Boolean

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub 初期設定()

        'Simulation基準ID
        m_Simulation基準ID = "WindowsVista.ごみ箱を空にする"

        '判定関数Argmentsパターン
        m_ArgmentsPattern判定 = ""
        'Setup関数Argmentsパターン
        m_ArgmentsPatternSetup = ""

        'スライド作成
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        ' Slide 6 gets no areas, so once it is shown no further click changes the slide.
        Me.ステージ.スライドc.Add(New スライド(6))

        'エリア設定
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("空にする", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("空にする", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ' Reset here so that each new run of the simulation starts unfinished.
        m_ごみ箱を空にする = False

        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        ' An empty string means the task is done; otherwise the task name is returned as still
        ' outstanding.
        If m_ごみ箱を空にする Then
            Return ""
        Else
            Return "ごみ箱を空にする"
        End If


    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' The double-click test comes before the button test, so a right-button
                        ' double-click opens slide 2 rather than the menu on slide 1.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        ElseIf e.Button = MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "空にする"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "空にする"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        ' The flag is set on the confirmation click itself, so the later 閉じる click
                        ' on slide 5 is not needed for 判定 to pass.
                        m_ごみ箱を空にする = True
                    Case "いいえ"
                        ' Declining on slide 3 returns to slide 2, where 空にする can be clicked
                        ' again.
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        m_ごみ箱を空にする = True
                    Case "いいえ"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                End Select
        End Select

    End Sub
End Class
End Namespace
