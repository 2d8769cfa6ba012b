' Simulates deleting a favorite. Clicking お気に入り on slide 0 opens the list, a right-click on ページ
' brings up slide 2, and 削除 opens the confirmation on slide 3. Both はい and いいえ then return to
' slide 0. Only はい sets the flag that 判定 checks, and only 初期設定 clears it, so a later いいえ does not
' undo an earlier deletion.
Namespace Windows7
Public Class お気に入りを削除

    Private m_お気に入りを削除 As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


#Region "オーバーライド"

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.お気に入りを削除"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '画面の構成
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("お気に入り", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ページ", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("削除", エリア.エリアState.オフ))

        ' Slide 3 is the only slide with two areas, and clicks outside both leave it showing.
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))

        '解答変数初期化
        Me.m_お気に入りを削除 = False

        '初期スライドをセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Gives an empty string after a confirmed deletion, otherwise the step name; Argments is not
    ''' used.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_お気に入りを削除 Then
            Return ""
        Else
            Return "お気に入りを削除"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select


            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ページ"
                        ' Left and middle clicks on ページ do nothing; the menu on slide 2 needs the
                        ' right button.
                        If e.Button = MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        End If
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "削除"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        ' Returning to slide 0 lets the sequence be repeated from the start.
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.m_お気に入りを削除 = True

                    ' Cancelling also returns to slide 0 but leaves the flag as it was.
                    Case "いいえ"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub


#End Region

End Class
End Namespace
