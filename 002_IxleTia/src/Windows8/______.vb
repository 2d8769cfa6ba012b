' Simulates picking a contact as a recipient across five slides, all driven by MouseDown. Clicking
' 宛先 opens the picker on slide 1. Selecting or double-clicking 名前 leads to the confirmation on
' slide 3, whose OK moves to slide 4 and sets the flag that 判定 reports. OK, キャンセル and 閉じる on
' slides 1 and 2, and キャンセル or 閉じる on slide 3, all return to slide 0.
Namespace Windows8
Public Class 連絡先の利用
    ''' <summary>
    ''' Set only by OK on slide 3; the OK clicks on slides 1 and 2 just return to slide 0 without
    ''' counting.
    ''' </summary>
    Private m_連絡先の利用 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows8.連絡先の利用"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '全てのスライドの構成を作る
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        ' Slide 4 gets no areas and has no MouseDown case, so reaching it ends the interaction.
        Me.ステージ.スライドc.Add(New スライド(4))

        'スライド[0]
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))

        'スライド[1]
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("名前", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        'スライド[2]
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("名前", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        'スライド[3]
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        '初期状態をセット
        Me.m_連絡先の利用 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the slide-3 OK was clicked, and otherwise the simulation's
    ''' name. Argments is unused.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If Me.m_連絡先の利用 = True Then
            Return ""
        End If

        Return "連絡先の利用"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "宛先"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "名前"
                        ' WinForms raises MouseDown once with Clicks = 1 and again with Clicks = 2
                        ' for a double-click. The first press therefore normally moves to slide 2
                        ' here, and the second press is handled by the slide-2 case below.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        End If

                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' A single click on an already selected 名前 does nothing. Only the Clicks = 2
                    ' press moves on to slide 3, for example the second half of a double-click
                    ' begun on slide 1.
                    Case "名前"
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                        End If

                    ' With a name selected, clicking 宛先 also confirms the choice and goes to slide
                    ' 3.
                    Case "宛先"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                    Case "OK"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OK"
                        ' This is the only transition that records success.
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        Me.m_連絡先の利用 = True

                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

End Class
End Namespace
