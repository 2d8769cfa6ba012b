' Shows a test window as soon as the simulation initializes and counts the task done once the user
' closes it. The window is declared WithEvents so that its FormClosed event sets a flag, and 判定
' reads that flag. Setup does nothing here.
Namespace Windows8
Public Class ウィンドウを閉じる
    Inherits Simulation基準

    Private WithEvents frm As Form
    Private m_ウィンドウを閉じる As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ウィンドウを閉じる"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))

        m_ウィンドウを閉じる = False

        frm = New Form
        frm.Icon = Dalrorio.DalrorioIcon
        frm.Width = 500
        frm.Height = 300
        frm.Text = "ウィンドウを閉じる"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Owner = Me
        frm.Show()

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_ウィンドウを閉じる Then
            Return ""
        End If

        Return "ウィンドウを閉じる"
    End Function

    ''' <summary>
    ''' FormClosed fires whichever way the window is closed, so any method of closing it satisfies
    ''' the check.
    ''' </summary>
    Private Sub frm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles frm.FormClosed
        m_ウィンドウを閉じる = True
    End Sub
End Class
End Namespace
