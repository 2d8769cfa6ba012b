' Simulates opening a page from the favorites list in three steps: clicking お気に入り on slide 0 shows
' slide 1, and clicking ページ there shows slide 2 and records success. Slide 2 has no areas, so it
' is the final state.
Namespace Windows8
Public Class お気に入りを開く
    Inherits Simulation基準

    Private m_お気に入りを開く As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.お気に入りを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("お気に入り", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("ページ", エリア.エリアState.オフ))

        m_お気に入りを開く = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_お気に入りを開く Then Return ""
        Return "お気に入りを開く"
    End Function

#Region "View Events"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handler runs before the slide-specific hit test.
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ページ"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ' The flag is set only when slide 2 is reached, so stopping on slide 1
                        ' fails 判定.
                        m_お気に入りを開く = True
                End Select
        End Select

    End Sub
#End Region

End Class
End Namespace
