' Simulates returning to a previous page using two slides, starting on slide 1. Clicking 戻る there
' switches to slide 0 and records success. Clicking リンク on slide 0 moves forward again without
' clearing the flag. MouseMove shows a hand cursor while the pointer is over リンク. 判定 takes no
' arguments and reports only whether the return was made.
Namespace Windows7
Public Class 前のページへ戻る
    Inherits Simulation基準
    Dim m_前のページへ戻る As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        'ここにSimulation基準を記述する
        m_Simulation基準ID = "Windows7.前のページへ戻る"
        ' Both patterns are empty because 判定 and Setup never read their arguments.
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージなどを準備するコードをここに記述
        'スライドの宣言
        ステージ.スライドc.Add(New スライド(0))
        'エリアの宣言（必要数）
        ステージ.スライドc.Add(New スライド(1))
        'エリアの宣言（必要数）
        ステージ.スライドc(0).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        m_前のページへ戻る = False

        ステージ.スライドc.SetCurrentスライド(1)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Returns an empty string on success; otherwise it returns the task name as the single
        ' error label.
        If m_前のページへ戻る Then
            Return ""
        Else
            Return "前のページへ戻る"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "リンク"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        ' After one 戻る click the flag stays True, even if the user follows リンク
                        ' again.
                        m_前のページへ戻る = True
                End Select
        End Select

    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "リンク"
                        ' Only the リンク area on slide 0 gets the hand cursor. Every other position
                        ' or slide falls back to the default.
                        Me.Cursor = Cursors.Hand

                    Case Else
                        Me.Cursor = Cursors.Default
                End Select

            Case Else
                Me.Cursor = Cursors.Default
        End Select

    End Sub

End Class
End Namespace
