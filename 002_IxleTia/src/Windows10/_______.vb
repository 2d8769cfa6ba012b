' Steps through seven slides in which the user opens the ごみ箱 area, reaches a ファイル and chooses
' 元に戻す; the task counts as done once slide 5 is shown. Each MouseDown branches on the current
' slide ID and then on the named area under the pointer, switches slide and redraws through
' ステージ.Show(). The completion flag is only ever set to True here, so it stays set until 初期設定 runs
' again. Some steps accept any button while others demand a specific one, as noted below.
Namespace Windows10
Public Class ごみ箱から戻す
    Inherits Simulation基準

    Private m_ごみ箱から戻す As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.ごみ箱から戻す"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(7)
        ステージ.スライドc.Item(0).エリアc.Add("ごみ箱")
        ステージ.スライドc.Item(1).エリアc.Add("開く")
        ステージ.スライドc.Item(2).エリアc.Add(New String() {"ファイル", "閉じる"})
        ステージ.スライドc.Item(3).エリアc.Add(New String() {"元に戻す", "ファイル", "閉じる"})
        ステージ.スライドc.Item(4).エリアc.Add(New String() {"元に戻す", "閉じる"})
        ステージ.スライドc.Item(5).エリアc.Add("閉じる")

        m_ごみ箱から戻す = False

        ステージ.スライドc.SetCurrentスライド(0) 'はじめのスライドを表示
    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    ''' <summary>
    ''' An empty string means slide 5 has been reached; otherwise the task name is returned.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If m_ごみ箱から戻す Then
            Return ""
        Else
            Return "ごみ箱から戻す"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' The right button is tested first, so a right double-click opens the menu
                        ' slide 1 rather than slide 2, and a single left click does nothing.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                        ElseIf e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If
                    Case Else
                        Exit Select
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "開く"
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If
                    Case Else
                        Exit Select
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ' A right press on the file shows slide 4; any other button, including the
                        ' middle one, shows slide 3.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                        Else
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        End If
                    ' Returns to slide 0; the flag is only set on reaching slide 5, so closing
                    ' here leaves the task unfinished.
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Any mouse button restores here, unlike slide 4, which requires the left
                    ' button.
                    Case "元に戻す"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        m_ごみ箱から戻す = True
                    Case "ファイル"
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                        End If
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "元に戻す"
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            m_ごみ箱から戻す = True
                        End If
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            ' Closing slide 5 leads to slide 6, which has no areas and no case here, so the
            ' sequence ends there.
            Case 5
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                    Case Else
                        Exit Select
                End Select
        End Select
    End Sub
End Class
End Namespace
