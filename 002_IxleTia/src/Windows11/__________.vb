' Simulates adding a page to the favourites bar. 初期設定 lays out areas on slides 0, 1, 3 and 4,
' MouseDown moves between slides by the area that was hit, and 判定 reports whether m_お気に入りバーに追加 was
' set. Unlike a straight chain, this sequence branches and loops. "フォルダ" opens a folder choice on
' slide 3, and "削除" on slide 1 or 4 returns to slide 0.
Namespace Windows11
Public Class お気に入りバーに追加
    Inherits Simulation基準

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Dim m_お気に入りバーに追加 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows11.お気に入りバーに追加"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(6)

        ステージ.スライドc(0).エリアc.Add("お気に入りに追加")
        ステージ.スライドc(1).エリアc.Add({"フォルダ", "完了", "削除"})
        ステージ.スライドc(3).エリアc.Add({"お気に入りバー", "その他のお気に入り"})
        ステージ.スライドc(4).エリアc.Add({"完了", "削除"})

        m_お気に入りバーに追加 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        判定 = ""

        If Not m_お気に入りバーに追加 Then
            判定 = "お気に入りバーに追加"
        End If

    End Function

    Dim flag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Only presses made while flag is False are acted on. Each press toggles flag, so
        ' alternate presses are ignored.
        If flag Then
            flag = False
            Return
        End If

        flag = True

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim area=ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "お気に入りに追加"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else

                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "フォルダ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    ' Success is recorded only here. For example, 0 → 1 "完了" → 2 sets the flag,
                    ' while 0 → 1 → 3 "その他のお気に入り" → 4 "完了" → 5 leaves it False.
                    Case "完了"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        m_お気に入りバーに追加 = True
                    Case "削除"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else
                End Select
            ' Slide 2 has no areas, so clicks there do nothing.
            Case 2
               
            Case 3
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    ' Choosing the bar folder returns to slide 1, where "完了" then records success.
                    Case "お気に入りバー"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case "その他のお気に入り"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else

                End Select
            Case 4
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "完了"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                    Case "削除"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case Else

                End Select

        End Select

    End Sub

End Class
End Namespace
