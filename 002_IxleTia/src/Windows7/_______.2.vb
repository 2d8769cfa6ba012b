' Simulates restoring a file from the recycle bin as a fixed click sequence over five slides:
' double-click ごみ箱 on slide 0, then click ファイル, then 元に戻す, then 閉じる. Each MouseDown step checks
' the area under the pointer on the current slide and advances only on a match, so in this handler
' a wrong click leaves the slide unchanged. The restore flag read by 判定 is set at the 元に戻す step.
Namespace Windows7
Public Class ごみ箱から戻す

    Private m_ごみ箱から戻す As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


#Region "オーバーライド"

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ごみ箱から戻す"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '画面の構成
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        ' Slide 4 gets no areas and has no Case below, so it is the end screen and clicks there
        ' change nothing in this handler.
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("元に戻す", エリア.エリアState.オフ))

        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


        '解答変数初期化
        Me.m_ごみ箱から戻す = False

        '初期スライドをセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once 元に戻す has been clicked, otherwise the step name; Argments is
    ''' ignored.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_ごみ箱から戻す Then
            Return ""
        Else
            Return "ごみ箱から戻す"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0 'ごみ箱
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' A single click on the bin is ignored, and only a MouseDown that reports
                        ' two clicks opens slide 1.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                End Select

            Case 1 'ファイル
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 2 '元に戻す
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "元に戻す"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                        ' Set on the move to slide 3, so the restore counts even if 閉じる is never
                        ' clicked.
                        Me.m_ごみ箱から戻す = True
                End Select

            Case 3 'ごみ箱
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select


        End Select
    End Sub


#End Region

End Class
End Namespace
