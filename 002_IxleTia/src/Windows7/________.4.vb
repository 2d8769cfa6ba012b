' Simulates emptying the recycle bin along two routes through seven slides. A right-click on ごみ箱
' goes from slide 0 to 1 to 4, where はい finishes on slide 6. A double-click goes from slide 0 to 2
' to 3, where はい shows slide 5 and 閉じる then reaches slide 6. Either はい sets the flag that 判定
' reads. いいえ on slide 3 returns to slide 2 and いいえ on slide 4 returns to slide 0, and neither
' touches the flag.
Namespace Windows7
Public Class ごみ箱を空にする

    Private m_ごみ箱を空にする As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


#Region "オーバーライド"

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ごみ箱を空にする"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '画面の構成
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        ' Slide 6 is the end screen with no areas and no Case below, so clicks there change
        ' nothing in this handler.
        Me.ステージ.スライドc.Add(New スライド(6))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("空にする", エリア.エリアState.オフ))

        ' Slides 1 and 2 both name their area 空にする; the slide ID, not the area name, decides which
        ' confirmation follows.
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("空にする", エリア.エリアState.オフ))

        Me.ステージ.スライドc(3).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))

        Me.ステージ.スライドc(4).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))

        Me.ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        '解答変数初期化
        Me.m_ごみ箱を空にする = False

        '初期スライドをセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once either はい has been clicked, otherwise the step name; Argments
    ''' is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_ごみ箱を空にする Then
            Return ""
        Else
            Return "ごみ箱を空にする"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0 'スタート画面
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' The click count is tested before the button, so a right-button
                        ' double-click takes the slide 2 route, not the slide 1 route.
                        If e.Clicks = 2 Then 'ダブルクリック
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()

                        ElseIf e.Button = MouseButtons.Right Then '右クリック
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

                        Me.m_ごみ箱を空にする = True

                    Case "いいえ"
                        ' Declining on slide 3 returns to slide 2, so 空にする can be clicked again.
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()

                        Me.m_ごみ箱を空にする = True

                    Case "いいえ"
                        ' Declining on slide 4 goes back to slide 0, where either route can be
                        ' started again.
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


#End Region

End Class
End Namespace
