' Simulates closing PowerPoint as two slides. Clicking the 閉じる area on slide 0 moves to slide 1
' and sets the flag that 判定 reads, and 判定 then returns an empty string.
Namespace PowerPoint2007
Public Class PowerPoint終了
    Inherits IxleTia.Simulation基準
    ''' <summary>
    ''' Cleared in 初期設定 and set only by the 閉じる click; nothing clears it afterwards.
    ''' </summary>
    Private m_PowerPointが終了 As Boolean 'PowerPoint終了判定変数


    Public Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2007.PowerPoint終了"  'シミュレーションID
        m_ArgmentsPattern判定 = ""            'Argmentsのパターン
        m_ArgmentsPatternSetup = ""           'Argmentsのパターン

        Me.ステージ.スライドc.Add(New スライド(0))   'インスタンス変数のステージのスライドコレクションにスライドを追加。
        ' Slide 1 gets no areas, and MouseDown handles only slide 0, so after closing, clicks have
        ' no effect.
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_PowerPointが終了 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    ' ***********************************************************
    ' 機能      : クラス変数などの初期設定を行う関数
    ' 返り値    : なし
    ' 機能説明  : なし
    ' 備考      : なし
    ' ***********************************************************
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ' ***********************************************************
    ' 機能      : ゴールかどうかの判定
    ' 返り値    : ゴールなら空文字列、それ以外は課題名
    ' 機能説明  : なし
    ' 備考      : なし
    ' ***********************************************************
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Argments is not read; the task name is returned until the close click happens.
        If m_PowerPointが終了 = True Then Return ""
        Return "PowerPointの終了"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)

        ' A click outside 閉じる on slide 0 changes nothing.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()

                        m_PowerPointが終了 = True
                    Case Else
                End Select
        End Select
    End Sub
End Class
End Namespace
