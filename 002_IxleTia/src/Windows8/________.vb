' Simulates adding a page to favorites in three steps. Slide 0 and slide 1 each have an area named
' お気に入りに追加 that moves on one slide. Slide 2 offers 追加 and キャンセル, and both return to slide 0. Only
' 追加 sets the flag that 判定 checks.
Namespace Windows8
Public Class お気に入りに登録
    Inherits Simulation基準

    Private m_お気に入りに登録 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.お気に入りに登録"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("お気に入りに追加", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("お気に入りに追加", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("追加", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))

        m_お気に入りに登録 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_お気に入りに登録 Then Return ""
        Return "お気に入りに登録"
    End Function

#Region "View Events"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handler runs before the slide-specific hit test.
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入りに追加"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入りに追加"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "追加"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' Once set, the flag stays set, even if the user goes through the steps
                        ' again and cancels.
                        m_お気に入りに登録 = True
                    ' Cancel returns to the start without setting the flag, so 判定 still fails
                    ' unless 追加 was clicked earlier.
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select

    End Sub
#End Region

End Class
End Namespace
