' Steps through a five-slide menu path: a start button, an all-programs entry, a WindowsLive item,
' a mail entry, then a close step. Clicks drive most steps through MouseDown, while the move from
' slide 1 to slide 2 happens on hover through MouseMove. On slides 1 to 3, a click whose hit name
' is 対象エリア does nothing, and any other click that misses the expected item sends the learner back
' to slide 0. Clicking the mail entry on slide 3 sets the flag that makes 判定 pass, and returning
' to slide 0 afterwards does not clear it.
Namespace Windows7
Public Class WindowsLiveメールの起動
    Inherits Simulation基準

    Private m_起動された As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.WindowsLiveメールの起動"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))   'スタート（タスクトレイ右から２番目）
        Me.ステージ.スライドc.Add(New スライド(1))  'すべてのプログラム
        Me.ステージ.スライドc.Add(New スライド(2))  'WindowsLive
        Me.ステージ.スライドc.Add(New スライド(3))  'WindowsLiveメール
        Me.ステージ.スライドc.Add(New スライド(4))  '閉じる

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        ' Slides 1 to 3 each also carry a 対象エリア; clicks matched to it leave the slide unchanged,
        ' while other misses reset to slide 0.
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("WindowsLive", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("WindowsLiveメール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.m_起動された = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Overrides Sub Setup(ByVal Argments As String)

    End Sub
    Overrides Function 判定(ByVal Argments As String) As String

        If Me.m_起動された = True Then
            Return ""
        End If

        Return "Windows Live メールの起動"
    End Function

    Protected Overloads Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0 'スタート（タスクトレイ右から２番目）
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1 'すべてのプログラム
                ' No click advances slide 1: a hit on すべてのプログラム falls into Case Else and returns
                ' to slide 0, so reaching slide 2 depends on the MouseMove handler having already
                ' switched on hover.
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                End Select
            Case 2 'WindowsLive
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "WindowsLive"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 3 'WindowsLiveメール
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "WindowsLiveメール"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' The flag is set only here, so the exercise passes on reaching slide 4
                        ' whether or not 閉じる is clicked afterwards.
                        Me.m_起動された = True
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 4 '閉じる
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

        End Select
    End Sub
    ''' <summary>
    ''' Only slide 1 reacts to hover; on every other slide, pointer movement changes nothing.
    ''' </summary>
    Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1 'すべてのプログラム
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "すべてのプログラム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                End Select

        End Select
    End Sub

End Class
End Namespace
