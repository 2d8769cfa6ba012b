' Simulates switching desktops from Task View, using both a click and a hover. A click on the Task
' View button moves slide 0 to slide 1. MouseMove then advances slide 1 to slide 2 when the
' pointer is over that slide's デスクトップ area. A click on slide 2's デスクトップ area moves to slide 3 and
' sets the flag that 判定 checks.
Namespace Windows11
Public Class マルチデスクトップ2
    Inherits Simulation基準

    Private m_マルチデスクトップ As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.マルチデスクトップ2"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(4)
        ステージ.スライドc(0).エリアc.Add("タスクビューボタン")
        ステージ.スライドc(1).エリアc.Add("デスクトップ")
        ステージ.スライドc(2).エリアc.Add("デスクトップ")
        m_マルチデスクトップ = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim str As String = ""
        If Not m_マルチデスクトップ Then str = "デスクトップの切り替え"
        Return str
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
            ' Clicks on slide 1 are ignored; this slide is left only by moving the pointer.
            Case 1
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        m_マルチデスクトップ = True
                        ステージ.Show()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Unlike MouseDown, this handler does not call the base class handler. Only slide 1 reacts to
    ''' movement; on slide 2, the click completes the task.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select
            Case 2
        End Select
    End Sub
End Class
End Namespace
