' Simulates picking several recipients from contacts as a seven-slide click-through. 初期設定
' registers the slides and their named areas. MainPictureBox_MouseDown chooses the next slide from
' the current slide ID and the area under the pointer, and キャンセル and 閉じる on slides 1 to 5 always
' return to slide 0. The single progress flag is set only by OK on slide 5, and 判定 reports the
' task until then.
Imports IxleTia.SimulationSetting

Namespace Windows8
    Public Class 連絡先で複数の宛先を指定
        Inherits Simulation基準
        Dim m_連絡先で複数の宛先を指定 As Boolean

        Public Sub New()
            MyBase.New()

            'この呼び出しは Windows フォーム デザイナで必要です。
            InitializeComponent()

            'InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

        ''' <summary>
        ''' Areas with the same name on different slides, such as 宛先 or キャンセル, are separate entries;
        ''' which one a click reaches depends only on the slide current at that moment.
        ''' </summary>
        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Windows8.連絡先で複数の宛先を指定"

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
            ステージ.スライドc.Add(New スライド(4))
            ステージ.スライドc.Add(New スライド(5))
            ステージ.スライドc.Add(New スライド(6))

            ' 「スライドID 」に対応したスライドと、そのスライドに含まれるエリアを表す「エリアID」を入力する。1行1エリア。
            ' エリアでは「エリア者の名前」と「エリアに対して実行出来る操作」を入力する。
            ステージ.スライドc(0).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("名前1", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("名前1", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("名前2", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
            ステージ.スライドc(4).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
            ステージ.スライドc(4).エリアc.Add(New エリア("名前2", エリア.エリアState.オフ))
            ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
            ステージ.スライドc(5).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
            ステージ.スライドc(5).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
            ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

            'できればトレースを表示する行動
            m_連絡先で複数の宛先を指定 = False

            ステージ.スライドc.SetCurrentスライド(0)
        End Sub


        Public Overrides Sub Setup(ByVal Argments As String)
        End Sub

        ''' <summary>
        ''' Empty string once OK on slide 5 has been clicked, and the step name otherwise.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As String
            If m_連絡先で複数の宛先を指定 = True Then Return ""
            Return "連絡先で複数の宛先を指定"
        End Function

        ''' <summary>
        ''' Single clicks walk the whole path: 宛先 on slide 0 goes to 1, 名前1 to 2, 宛先 to 3, 名前2 to 4,
        ''' 宛先 to 5, and OK to 6. Double-clicking a name gets to the same place. Its first press
        ''' arrives with Clicks = 1 and moves 1 to 2 or 3 to 4, and the second press is caught by
        ''' that slide's Clicks = 2 branch, which moves on to 3 or 5.
        ''' </summary>
        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "宛先" : ステージ.スライドc.SetCurrentスライド(1) : ステージ.Show()
                        Case Else
                    End Select
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "名前1"
                            If e.Clicks = 2 Then
                                ステージ.スライドc.SetCurrentスライド(3) : ステージ.Show()
                            Else
                                ステージ.スライドc.SetCurrentスライド(2) : ステージ.Show()
                            End If
                        ' Leaving by キャンセル or 閉じる drops back to the start of the path but never
                        ' touches the flag, which cannot be set before slide 5.
                        Case "キャンセル" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
                Case 2
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' 宛先 on slide 2 leads to slide 3, as a double-click on 名前1 does; 宛先 on
                        ' slide 4 likewise matches a double-click on 名前2 by leading to slide 5.
                        Case "宛先" : ステージ.スライドc.SetCurrentスライド(3) : ステージ.Show()
                        Case "名前1"
                            If e.Clicks = 2 Then
                                ステージ.スライドc.SetCurrentスライド(3) : ステージ.Show()
                            End If
                        Case "キャンセル" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
                Case 3
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "名前2"
                            If e.Clicks = 2 Then
                                ステージ.スライドc.SetCurrentスライド(5) : ステージ.Show()
                            Else
                                ステージ.スライドc.SetCurrentスライド(4) : ステージ.Show()
                            End If
                        Case "キャンセル" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
                Case 4
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "宛先" : ステージ.スライドc.SetCurrentスライド(5) : ステージ.Show()
                        Case "名前2"
                            If e.Clicks = 2 Then
                                ステージ.スライドc.SetCurrentスライド(5) : ステージ.Show()
                            End If
                        Case "キャンセル" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
                Case 5
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' The only place the flag is set; slide 6 has no areas and no case here,
                        ' so no later click changes the slide.
                        Case "OK" : ステージ.スライドc.SetCurrentスライド(6) : ステージ.Show()
                            m_連絡先で複数の宛先を指定 = True
                        Case "キャンセル" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case "閉じる" : ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                    End Select
            End Select
        End Sub

    End Class
End Namespace
