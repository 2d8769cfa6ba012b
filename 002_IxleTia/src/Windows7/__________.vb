' Opens one window that is already minimized and passes once the learner restores it. 判定 accepts
' only the Normal state, so maximizing the window instead still returns the step name. The state
' is read on each call, so minimizing the window again makes the check fail again.
Namespace Windows7
Public Class ウィンドウを元に戻す
    Inherits Simulation基準

    Private frm As Form

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ウィンドウを元に戻す"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    Overrides Sub Setup(ByVal Argments As String)
        frm = New Form
        frm.Icon = Dalrorio.DalrorioIcon
        frm.Width = 500
        frm.Height = 300
        frm.Text = "ウィンドウを元に戻す"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.WindowState = FormWindowState.Minimized
        frm.Owner = Me

        frm.Show()
    End Sub
    Overrides Function 判定(ByVal Argments As String) As String

        If frm.WindowState = FormWindowState.Normal Then
            Return ""
        End If

        Return "ウィンドウを元に戻す"
    End Function

End Class
End Namespace
