' Simulates adding a message's sender to the address book in two slides. 初期設定 places one アドレス帳に追加
' area on slide 0 and three areas on slide 1. MouseDown moves from slide 0 to slide 1, and each of
' the three choices on slide 1 returns to slide 0. Only アドレス帳に追加 on slide 1 sets the progress flag
' that 判定 checks.
Imports IxleTia.SimulationSetting

Namespace Windows8
    Public Class 差出人をアドレス帳に追加
        Inherits Simulation基準
        Dim m_差出人をアドレス帳に追加 As Boolean

        Public Sub New()
            MyBase.New()

            'この呼び出しは Windows フォーム デザイナで必要です。
            InitializeComponent()

            'InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Windows8.差出人をアドレス帳に追加"

            'argment文字列の中に以下の文字列がすべて含まれていた場合に実行（ANDの左優先）
            'argmentには% / * \ &は使えない。
            'また、Argment設定パターンでは{}内の文字列に自動で’Argmentで記述される内容”があてはめられる
            m_ArgmentsPattern判定 = ""       '判定処理時のArgments
            m_ArgmentsPatternSetup = ""  'シミュレーション初期設定時のArgments

            ' 正しい操作が行われたと判定される一連の流れのうち、スライドが遷移する過程のこと。
            ' ここでは「スライドID 」と「エリアID」を入力する。1行1スライド。
            ステージ.スライドc.Add(New スライド(0))
            ステージ.スライドc.Add(New スライド(1))

            ' 「スライドID 」に対応したスライドと、そのスライドに含まれるエリアを表す「エリアID」を入力する。1行1エリア。
            ' エリアでは「エリア者の名前」と「エリアに対して実行出来る操作」を入力する。
            ステージ.スライドc(0).エリアc.Add(New エリア("アドレス帳に追加", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("アドレス帳に追加", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            'できればトレースを表示する行動
            m_差出人をアドレス帳に追加 = False

            ステージ.スライドc.SetCurrentスライド(0)
        End Sub


        Public Overrides Sub Setup(ByVal Argments As String)
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As String
            ' Empty once the add has been confirmed on slide 1, and the step name otherwise.
            If m_差出人をアドレス帳に追加 = True Then Return ""
            Return "差出人をアドレス帳に追加"
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "アドレス帳に追加" : ステージ.スライドc.SetCurrentスライド(1) : ステージ.Show()
                        Case Else
                    End Select
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Confirming sets the flag, and nothing clears it again, so later cancels
                        ' or repeated adds leave 判定 empty.
                        Case "アドレス帳に追加" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                            m_差出人をアドレス帳に追加 = True
                        ' キャンセル and 閉じる return to slide 0 just as confirming does, but they leave
                        ' the flag unset, so the step still appears in 判定's result.
                        Case "キャンセル" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
            End Select
        End Sub

    End Class
End Namespace
