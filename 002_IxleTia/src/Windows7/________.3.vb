' Simulates opening a favorite page in two clicks: お気に入り on slide 0 shows slide 1, and ページ there
' shows slide 2 and marks the task done for 判定. In this handler, clicks outside the named area
' leave the current slide in place.
Namespace Windows7
Public Class お気に入りを開く

    Private m_お気に入りを開く As Boolean

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub


#Region "オーバーライド"

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.お気に入りを開く"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '画面の構成
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        ' Slide 2 has no areas and no Case below, so once it is reached no further click changes
        ' the slide here.
        Me.ステージ.スライドc.Add(New スライド(2))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("お気に入り", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ページ", エリア.エリアState.オフ))

        '解答変数初期化
        Me.m_お気に入りを開く = False

        '初期スライドをセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the page has been opened, otherwise the step name; Argments is
    ''' ignored.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_お気に入りを開く Then
            Return ""
        Else
            Return "お気に入りを開く"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0 'スタート
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ページ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        ' The flag is set only on this transition and is cleared only by 初期設定.
                        Me.m_お気に入りを開く = True
                End Select

        End Select
    End Sub

#End Region

End Class
End Namespace
