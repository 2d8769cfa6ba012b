' Opens a window that starts out minimized and checks whether the user restores it. 判定 returns an
' empty string only when the window state is Normal.
Namespace Windows8
Public Class ウィンドウを元に戻す
    Inherits Simulation基準

    Private frm As Form

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ウィンドウを元に戻す"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        frm = New Form
        frm.Icon = Dalrorio.DalrorioIcon
        frm.Width = 500
        frm.Height = 300
        frm.Text = "ウィンドウを元に戻す"
        frm.StartPosition = FormStartPosition.CenterScreen
        ' This is set before Show so that the window first appears minimized, which gives the user
        ' something to restore.
        frm.WindowState = FormWindowState.Minimized
        frm.Owner = Me
        frm.Show()
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' A maximized window still counts as unfinished.
        If frm.WindowState = FormWindowState.Normal Then
            Return ""
        End If

        Return "ウィンドウを元に戻す"
    End Function
End Class
End Namespace
