' Steps through seven slides with two routes to the goal. One route right-clicks the ごみ箱 area,
' chooses 空にする and confirms はい (slides 1, 2, then 6). The other double-clicks it to open slide 3,
' chooses 空にする, confirms on slide 4 and closes slide 5 to reach slide 6. Each MouseDown branches
' on the current slide ID and the named area hit, then switches slide and redraws. Either
' confirmation sets the completion flag, which is never cleared here.
Namespace Windows10
Public Class ごみ箱を空にする
    Inherits Simulation基準

    Private m_ごみ箱を空にする As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.ごみ箱を空にする"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(7)
        ステージ.スライドc.Item(0).エリアc.Add("ごみ箱")
        ステージ.スライドc.Item(1).エリアc.Add("空にする")
        ステージ.スライドc.Item(2).エリアc.Add(New String() {"はい", "いいえ"})
        ステージ.スライドc.Item(3).エリアc.Add(New String() {"空にする", "閉じる"})
        ステージ.スライドc.Item(4).エリアc.Add(New String() {"はい", "いいえ"})
        ステージ.スライドc.Item(5).エリアc.Add("閉じる")

        m_ごみ箱を空にする = False

        ステージ.スライドc.SetCurrentスライド(0) 'はじめのスライドを表示
    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    ''' <summary>
    ''' Returns an empty string once either confirmation has been made, otherwise the task name.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If m_ごみ箱を空にする Then
            Return ""
        Else
            Return "ごみ箱を空にする"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' Double-click is tested before the right button, the reverse of the
                        ' restore sequence, so a right double-click opens slide 3.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        End If
                    Case Else
                        Exit Select
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "空にする"
                        ' Only a left press on the menu item opens the confirmation slide.
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If
                    Case Else
                        Exit Select
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        m_ごみ箱を空にする = True
                    ' Declining on the context-menu route goes back to the start, while declining
                    ' on slide 4 returns to slide 3.
                    Case "いいえ"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "空にする"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        m_ごみ箱を空にする = True
                    Case "いいえ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                End Select
            ' Slide 5 is only reached after confirming on slide 4, so the flag is already True
            ' here; closing moves to the final slide 6, which has no areas.
            Case 5
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        m_ごみ箱を空にする = True
                    Case Else
                        Exit Select
                End Select
        End Select
    End Sub
End Class
End Namespace
