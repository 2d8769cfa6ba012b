' Opens a window in Setup and checks whether the user has minimized it. 判定 returns the word 最小化
' while the window is in any other state, and an empty string once it is minimized.
Namespace Windows8
Public Class ウィンドウの最小化
    Inherits Simulation基準

    Private frm As Form

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ウィンドウの最小化"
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
        frm.Text = "ウィンドウの最小化"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Owner = Me
        frm.Show()
    End Sub

    ''' <summary>
    ''' Setup must run first, because frm is only created there.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If frm.WindowState <> FormWindowState.Minimized Then
            Return "最小化"
        End If

        Return ""
    End Function
End Class
End Namespace
