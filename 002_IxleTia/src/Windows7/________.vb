' Simulates adding a page to favorites. お気に入りに追加 is clicked on slide 0 and again on slide 1, and
' then 追加 or キャンセル on slide 2 returns to slide 0. Only 追加 sets the flag that 判定 checks, and only
' 初期設定 clears it, so a later キャンセル leaves a finished task finished.
Namespace Windows7
Public Class お気に入りに登録

    Private m_お気に入りに登録 As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


#Region "オーバーライド"

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.お気に入りに登録"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '画面の構成
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("お気に入りに追加", エリア.エリアState.オフ))

        ' Slides 0 and 1 share this area name; the Case on the slide ID keeps the two clicks as
        ' separate steps.
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("お気に入りに追加", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("追加", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))

        '解答変数初期化
        Me.m_お気に入りに登録 = False

        '初期スライドをセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once 追加 has been clicked, otherwise the step name; Argments is
    ''' ignored.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_お気に入りに登録 Then
            Return ""
        Else
            Return "お気に入りに登録"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入りに追加"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入りに追加"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "追加"
                        ' Back on slide 0 the whole sequence can be run again, and the flag stays
                        ' True.
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.m_お気に入りに登録 = True

                    ' Cancelling returns to slide 0 without touching the flag.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub

#End Region

End Class
End Namespace
