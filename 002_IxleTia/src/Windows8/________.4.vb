' Simulates emptying the recycle bin through eight slides, with two routes that both end on slide
' 7. Right-clicking the bin on slide 0 opens slide 1; choosing "空にする" there and then "はい" on slide
' 4 finishes. Double-clicking the bin follows slides 2, 3, 5 and 6 instead.
' MainPictureBox_MouseDown picks the next slide from the current slide ID and the area name under
' the pointer, and sets m_ごみ箱を空にする whenever "はい" is chosen; 判定 reports that flag.
Namespace Windows8
Public Class ごみ箱を空にする
    Inherits IxleTia.Simulation基準

    Private m_ごみ箱を空にする As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Slide 7 gets no areas, so once it is reached further clicks change nothing; slide 1 has only
    ''' "空にする", so it offers no way back.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ごみ箱を空にする"
        m_ArgmentsPattern判定 = "" 'Eventで使用する変数のパターン
        m_ArgmentsPatternSetup = "" 'Eventで使用する変数のパターン
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))
        Me.ステージ.スライドc.Add(New スライド(7))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("空にする", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("管理", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("空にする", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(6).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        m_ごみ箱を空にする = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' An empty string means the bin was emptied on either route; otherwise the exercise name is
    ''' returned.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_ごみ箱を空にする Then
            Return ""
        Else
            Return "ごみ箱を空にする"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)


        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' The double-click test comes first, so a right-button double-click opens
                        ' slide 2, not slide 1.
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
                    Case "管理"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "空にする"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            ' This confirmation is reached from the right-click route; "いいえ" returns to slide 0.
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                        m_ごみ箱を空にする = True
                    Case "いいえ"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            ' This confirmation is reached from the double-click route; "いいえ" goes back to slide
            ' 2, where that route started, and "はい" shows slide 6 before the final slide 7.
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        ' The flag is set at confirmation, so completion does not depend on
                        ' closing slide 6.
                        m_ごみ箱を空にする = True
                    Case "いいえ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 6
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                End Select

        End Select

    End Sub

End Class
End Namespace
