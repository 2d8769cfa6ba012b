' Simulates following a link using two slides, starting on slide 0. Clicking リンク switches to slide
' 1 and records success. 戻る on slide 1 returns to slide 0 without clearing it. MouseMove shows a
' hand cursor over リンク so the link looks clickable. 判定 takes no arguments and reports only whether
' the jump happened.
Namespace Windows7
Public Class リンク先へジャンプ
    Inherits Simulation基準
    Dim m_リンク先へジャンプ As Boolean


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        'ここにSimulation基準を記述する
        m_Simulation基準ID = "Windows7.リンク先へジャンプ"
        ' Neither 判定 nor Setup reads its argument string, so both patterns stay empty.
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
        m_リンク先へジャンプ = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' An empty result means the link was followed; otherwise the task name is the only error
        ' label.
        If m_リンク先へジャンプ Then
            Return ""
        Else
            Return "リンク先へジャンプ"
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
                        ' Success is recorded on the forward jump itself, so later 戻る clicks never
                        ' undo it.
                        m_リンク先へジャンプ = True
                End Select
            Case 1
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    ' Going back only changes the slide; the flag keeps its value.
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select

    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        ' Only the リンク area on slide 0 shows the hand cursor. Every other area and slide restores
        ' the default cursor, so it never stays a hand after leaving the link.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "リンク"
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
