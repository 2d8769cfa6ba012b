' Simulates adding the current page to favorites: slides 0 and 1 each carry an area named
' お気に入りに追加, and clicking it moves to the next slide, while slide 2 offers 追加 and キャンセル. 追加 returns
' to slide 0 and sets the flag that 判定 reports, whereas キャンセル returns to slide 0 with no effect.
' 初期設定 must run first so the slides and areas exist and slide 0 is current.
Namespace WindowsVista
Public Class お気に入りに登録
    Inherits Simulation基準

    Private m_お気に入りに登録 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.お気に入りに登録"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        ' Slides 0 and 1 reuse the same area name, and the handler tells them apart by the current
        ' slide ID: a click on slide 0 goes to slide 1, and the same name on slide 1 goes to slide
        ' 2.
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("お気に入りに追加", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("お気に入りに追加", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("追加", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))

        m_お気に入りに登録 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_お気に入りに登録 Then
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
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入りに追加"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "追加"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        m_お気に入りに登録 = True
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub

End Class
End Namespace
