' Drives a click-through simulation of five slides and reports whether the learner reached the
' final confirmation. 初期設定 builds the slides and their named click areas and starts on slide 0.
' MainPictureBox_MouseDown chooses the next slide from the current slide ID and the name of the
' area that was hit. 判定 reads the completion flag, which only the OK on slide 3 sets. The current
' slide and that flag are the only state these methods share.
Namespace WindowsVista
Public Class 連絡先の利用
    ''' <summary>
    ''' Completion flag. It is False after 初期設定 and set True only by OK on slide 3. Nothing in this
    ''' class clears it, so once set it stays set.
    ''' </summary>
    Private m_連絡先の利用 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.連絡先の利用"

        ' No argument patterns are needed, because both Setup and 判定 ignore their arguments.
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0)) 'スライドID

        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))


        ステージ.スライドc(0).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("名前", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(2).エリアc.Add(New エリア("名前", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_連絡先の利用 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
    ''' <summary>
    ''' An empty string means success; otherwise the task name itself is returned as the failure
    ''' message.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_連絡先の利用 Then
            Return ""
        End If

        Return "連絡先の利用"
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e) 'クリックの追加 mousedownのオーバーライド

        ' Slide 4 has no areas and no case below, so once it is showing, further clicks change
        ' nothing here.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case ("宛先")
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case ("名前")
                        ' A double-click raises two MouseDown events. The first (Clicks = 1) moves
                        ' to slide 2, and the second (Clicks = 2) is then judged against slide 2's
                        ' areas. That is why slide 2 also sends a double-click on 名前 to slide 3.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        Else
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If
                    ' OK, キャンセル and 閉じる all return to slide 0 and leave the completion flag
                    ' untouched.
                    Case ("OK")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case ("キャンセル")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case ("名前")
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        End If
                    ' A single click on 宛先 here reaches the same confirmation slide as a
                    ' double-click on 名前.
                    Case ("宛先")
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case ("OK")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case ("キャンセル")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' This is the only way to completion, for example: 宛先, double-click 名前, then
                    ' OK. It sets the flag that 判定 reads.
                    Case ("OK")
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_連絡先の利用 = True
                    ' Cancelling here only resets the slide, so the learner has to start again
                    ' from 宛先.
                    Case ("キャンセル")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

        End Select

    End Sub

End Class
End Namespace
