' Simulates opening Task View and then choosing an app, and reports whether that was done. 初期設定
' builds the slides and their named click areas. MouseDown moves between slides by hit-testing
' each click against the current slide's areas, and 判定 reads the completion flag that those clicks
' set.
Namespace Windows11
Public Class タスクビュー
    Inherits Simulation基準

    Private m_タスクビュー As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.タスクビュー"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(3)
        ステージ.スライドc(0).エリアc.Add("タスクビューボタン")
        ステージ.スライドc(1).エリアc.Add("アプリ")
        ' Cleared here so that 判定 reports the task as outstanding until the click on slide 1 sets
        ' it.
        m_タスクビュー = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_タスクビュー Then
            Return ""
        Else
            Return "タスクビュー"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "タスクビューボタン"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アプリ"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ' Set only from slide 1, so the Task View button on slide 0 must have been
                        ' clicked first.
                        m_タスクビュー = True
                        ステージ.Show()
                End Select
        End Select
    End Sub
End Class
End Namespace
