' Simulates receiving and then reading mail as a click-through of four slides, each with one named
' area. 初期設定 builds the slides, clears two progress flags and starts on slide 0.
' MainPictureBox_MouseDown picks the next slide from the current slide ID and the name of the area
' under the pointer, and sets each flag as its step is reached. 判定 reads both flags and lists the
' steps not yet done.
Imports IxleTia.SimulationSetting

Namespace Windows8
    Public Class メールの受信
        Inherits Simulation基準
        ''' <summary>
        ''' Progress flags read by 判定: m_メールの受信 is set by the 送受信 click on slide 0, and m_メールの閲覧 by
        ''' any 受信メール click on slide 1, whether it leads to slide 2 or 3; neither is cleared after
        ''' 初期設定.
        ''' </summary>
        Dim m_メールの受信 As Boolean
        Dim m_メールの閲覧 As Boolean

        Public Sub New()
            MyBase.New()

            'この呼び出しは Windows フォーム デザイナで必要です。
            InitializeComponent()

            'InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Windows8.メールの受信"

            'argment文字列の中に以下の文字列がすべて含まれていた場合に実行（ANDの左優先）
            'argmentには% / * \ &は使えない。
            'また、Argment設定パターンでは{}内の文字列に自動で’Argmentで記述される内容”があてはめられる
            m_ArgmentsPattern判定 = ""       '判定処理時のArgments
            m_ArgmentsPatternSetup = ""  'シミュレーション初期設定時のArgments

            ' 正しい操作が行われたと判定される一連の流れのうち、スライドが遷移する過程のこと。
            ' ここでは「スライドID 」と「エリアID」を入力する。1行1スライド。
            ステージ.スライドc.Add(New スライド(0))
            ステージ.スライドc.Add(New スライド(1))
            ステージ.スライドc.Add(New スライド(2))
            ステージ.スライドc.Add(New スライド(3))

            ' 「スライドID 」に対応したスライドと、そのスライドに含まれるエリアを表す「エリアID」を入力する。1行1エリア。
            ' エリアでは「エリア者の名前」と「エリアに対して実行出来る操作」を入力する。
            ステージ.スライドc(0).エリアc.Add(New エリア("送受信", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            'できればトレースを表示する行動
            m_メールの受信 = False
            m_メールの閲覧 = False

            ステージ.スライドc.SetCurrentスライド(0)
        End Sub


        Public Overrides Sub Setup(ByVal Argments As String)
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As String
            Dim buf As String = ""
            ' Example: with neither flag set the result is メールの受信, a newline, then メールの閲覧; with
            ' only the first set it is just メールの閲覧; with both set it is empty, which marks the
            ' task complete.
            If m_メールの受信 = False Then buf = "メールの受信"
            If m_メールの閲覧 = False Then
                If buf <> "" Then buf &= vbNewLine
                buf &= "メールの閲覧"
            End If
            Return buf
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            ' The base handler runs first, so it still sees the slide that was current when the
            ' button went down.
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "送受信" : ステージ.スライドc.SetCurrentスライド(1) : ステージ.Show()
                            m_メールの受信 = True
                        Case Else
                    End Select
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "受信メール"
                            ' A double-click reaches MouseDown twice, and the first press arrives
                            ' with Clicks = 1, so it already moves to slide 2; the second press is
                            ' then handled by slide 2's own branch below.
                            If e.Clicks = 2 Then
                                ステージ.スライドc.SetCurrentスライド(3) : ステージ.Show()
                            Else
                                ステージ.スライドc.SetCurrentスライド(2) : ステージ.Show()
                            End If
                            m_メールの閲覧 = True
                        Case Else
                    End Select
                Case 2
                    ' Only a double-click advances here, and a single click leaves slide 2
                    ' showing; the viewing flag is already set, because every route to slide 2
                    ' passes through slide 1's 受信メール click.
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "受信メール"
                            If e.Clicks = 2 Then
                                ステージ.スライドc.SetCurrentスライド(3) : ステージ.Show()
                            End If
                        Case Else
                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(2) : ステージ.Show()
                        Case Else
                    End Select
            End Select
        End Sub

    End Class
End Namespace
