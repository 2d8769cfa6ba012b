' Opens one 500 by 300 window centred on the screen and passes once the learner minimizes it. 判定
' reads the window's state on each call, so restoring the window afterwards makes the check fail
' again. Setup must run before 判定 because 判定 reads the form field.
Namespace Windows7
Public Class ウィンドウの最小化
    Inherits Simulation基準

    Private frm As Form

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows7.ウィンドウの最小化"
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
        frm.Text = "ウィンドウの最小化"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Owner = Me

        frm.Show()
    End Sub
    Overrides Function 判定(ByVal Argments As String) As String

        If frm.WindowState <> FormWindowState.Minimized Then
            Return "最小化"
        End If

        Return ""
    End Function

End Class
End Namespace
