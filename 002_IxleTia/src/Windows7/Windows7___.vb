' Simulates shutting down Windows 7 as a series of four slides that advance when named areas on
' the picture are clicked. 初期設定 builds the slides and their areas and starts on slide 0.
' MainPictureBox_MouseDown moves from slide to slide, and clicking シャットダウン sets the flag that 判定
' reads to report whether the task is finished.
Namespace Windows7
    Partial Public Class Windows7の終了

        ''' <summary>
        ''' True only after シャットダウン is clicked on slide 1; 判定 treats the task as passed only when
        ''' this is True.
        ''' </summary>
        Private m_Windows7の終了 As Boolean

        Public Sub New()
            MyBase.New()

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

            ' InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

#Region " 初期設定 "
        Protected Overrides Sub 初期設定()

            ' Both argument patterns are empty, so this simulation takes no arguments for 判定 or
            ' Setup.
            m_Simulation基準ID = "Windows7.Windows7の終了"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            With Me.ステージ
                .スライドc.Add(New スライド(0))
                .スライドc.Add(New スライド(1))
                .スライドc.Add(New スライド(2))
                ' Slides 2 and 3 get no areas, so clicks on them find nothing to act on.
                .スライドc.Add(New スライド(3))

                .スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))

                .スライドc(1).エリアc.Add(New エリア("三角形マーク", エリア.エリアState.オフ))
                .スライドc(1).エリアc.Add(New エリア("シャットダウン", エリア.エリアState.オフ))

                ' The task starts unfinished.
                m_Windows7の終了 = False

                .スライドc.SetCurrentスライド(0)

            End With

        End Sub
#End Region

#Region " Setup "
        Public Overrides Sub Setup(ByVal Argments As String)

        End Sub
#End Region

#Region " 判定 "
        ''' <summary>
        ''' Argments is ignored; an empty result means passed, otherwise the result names the
        ''' unfinished task.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As String

            If m_Windows7の終了 Then
                Return ""
            Else
                Return "Windows7の終了"
            End If

        End Function
#End Region

#Region " MainPictureBox_MouseDown "
        ''' <summary>
        ''' The base handler runs first, then the click is dispatched on the current slide's ID.
        ''' </summary>
        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0 ' 最初
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "スタート"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                    End Select

                Case 1

                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' This only shows slide 2 and leaves the flag unchanged, and Case 2 has no
                        ' branches, so clicks there do nothing.
                        Case "三角形マーク"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()

                        Case "シャットダウン"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()

                            ' フラグ変更
                            m_Windows7の終了 = True

                    End Select

                Case 2

            End Select

        End Sub
#End Region

    End Class
End Namespace
