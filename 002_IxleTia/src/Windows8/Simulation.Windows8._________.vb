' Simulates following a link. Slide 0 holds a link and slide 1 a back button, and play starts on
' slide 0. MouseDown moves between the slides by the name of the clicked area and sets the one
' progress flag when the link is followed, which is what 判定 checks. MouseMove switches to a hand
' cursor while the pointer is over the link on slide 0.
Imports IxleTia.SimulationSetting

Namespace Windows8
    Public Class リンク先へジャンプ
        Inherits Simulation基準
        Dim m_リンク先へジャンプ As Boolean

        Public Sub New()
            MyBase.New()

            'この呼び出しは Windows フォーム デザイナで必要です。
            InitializeComponent()

            'InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

        ''' <summary>
        ''' The slide layout matches 前のページへ戻る, but here the flag belongs to the forward jump and
        ''' play starts on slide 0.
        ''' </summary>
        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "Windows8.リンク先へジャンプ"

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
            ステージ.スライドc(0).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
            ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

            'できればトレースを表示する行動
            m_リンク先へジャンプ = False

            ステージ.スライドc.SetCurrentスライド(0)
        End Sub


        Public Overrides Sub Setup(ByVal Argments As String)
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As String
            ' Returns an empty string once the link has been followed, and otherwise the step name
            ' to report.
            If m_リンク先へジャンプ = True Then Return ""
            Return "リンク先へジャンプ"
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "リンク" : ステージ.スライドc.SetCurrentスライド(1) : ステージ.Show()
                            m_リンク先へジャンプ = True
                        Case Else
                    End Select
                Case 1
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Going back only changes the slide; the flag stays set, so a later click
                        ' on リンク changes nothing in 判定's result.
                        Case "戻る"
                            ステージ.スライドc.SetCurrentスライド(0) : ステージ.Show()
                        Case Else
                    End Select
            End Select
        End Sub


        ''' <summary>
        ''' This handler is not an override and makes no base call. On slide 0 the cursor tracks
        ''' whether the pointer is over リンク, and on any other slide it is reset to the default.
        ''' </summary>
        Protected Sub MainPictureBox_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
            Select Case ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "リンク" : Me.Cursor = Cursors.Hand
                        Case Else : Me.Cursor = Cursors.Default
                    End Select
                Case Else : Me.Cursor = Cursors.Default
            End Select
        End Sub

    End Class
End Namespace
