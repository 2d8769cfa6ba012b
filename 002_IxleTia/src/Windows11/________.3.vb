' Simulates opening a saved favourite in two clicks and reports whether it was done. 初期設定 defines
' the slides, with one named area on each of the first two. MouseDown hit-tests each click against
' the current slide, and 判定 returns "" only after the second click has set the flag; otherwise it
' returns the task name.
Namespace Windows11
Public Class お気に入りを開く
    Inherits Simulation基準

    Private m_お気に入りを開く As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.お気に入りを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(3)
        ステージ.スライドc(0).エリアc.Add("お気に入りに追加")
        ステージ.スライドc(1).エリアc.Add("気象庁")
        m_お気に入りを開く = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_お気に入りを開く Then
            Return ""
        Else
            Return "お気に入りを開く"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入りに追加"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "気象庁"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ' Set only on slide 1, so it requires the slide-0 click first. Slide 2 has
                        ' no areas and no case here, so later clicks change nothing.
                        m_お気に入りを開く = True
                End Select
        End Select
    End Sub
End Class
End Namespace
