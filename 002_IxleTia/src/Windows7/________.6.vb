' Simulates following a chain of links across four slides. "リンク" areas move forward 0→1→2→3, and
' "戻る" areas move back 1→0, 2→1 and 3→2. Only the final jump from slide 2 to slide 3 sets
' m_リンク先へジャンプ, which 判定 reads. A mouse-move handler switches to a hand cursor over any "リンク" area.
' 初期設定 must add the slides in ID order before setting slide 0 current.
Namespace Windows7
Public Class キーワードの選択
    Inherits Simulation基準

    ''' <summary>
    ''' Once True it stays True, even if the user goes back from slide 3 with "戻る".
    ''' </summary>
    Private m_リンク先へジャンプ As Boolean

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナまたは他の初期化コードをフォーカスするために必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.キーワードの選択"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))

        ステージ.スライドc.Item(0).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        ステージ.スライドc.Item(1).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        ステージ.スライドc.Item(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        ステージ.スライドc.Item(2).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        ステージ.スライドc.Item(2).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        ステージ.スライドc.Item(3).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        ' Slide 0 is the starting point, and the first "リンク" leads only to slide 1.
        m_リンク先へジャンプ = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        '何もしない
    End Sub

    ''' <summary>
    ''' This returns "リンク先へジャンプ" until slide 3 has been reached through its link once, then an empty
    ''' string.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_リンク先へジャンプ = True Then
            Return ""
        Else
            Return "リンク先へジャンプ"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Each case handles only the areas that 初期設定 added to that slide. Slide 0 has no "戻る", and
        ' slide 3 has no "リンク".
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case ""
                        '』無し
                End Select

            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case ""
                        '』無し
                End Select

            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' This is the only transition that completes the task. Reaching slide 3 any
                    ' other way is impossible, since only this link leads there.
                    Case "リンク"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        m_リンク先へジャンプ = True
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case ""
                        '』無し
                End Select

            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case ""
                        '』無し
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Unlike MouseDown, this handler does not call the base class and only changes the cursor.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        '型分岐：スライド
        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Every slide added in 初期設定 falls in 0 To 3, so the outer Case Else applies only to an
            ' ID outside that range.
            Case 0 To 3
                'アクティブスライド
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        Cursor = Cursors.Hand
                    ' A "戻る" area also gets the default cursor, even though clicking it changes
                    ' slides.
                    Case Else
                        Cursor = Cursors.Default
                End Select
            Case Else
                Cursor = Cursors.Default
        End Select

    End Sub

End Class
End Namespace
