' Opens a real 500x300 window, centred on screen and owned by the simulation, as soon as the
' simulation is initialised. The task is complete once the user closes that window: the FormClosed
' handler sets the flag that 判定 checks.
Namespace WindowsVista
Public Class ウィンドウを閉じる
    Inherits Simulation基準

    ''' <summary>
    ''' WithEvents is needed for frm_FormClosed to be wired to this form's FormClosed event.
    ''' </summary>
    Private WithEvents frm As Windows.Forms.Form
    Private m_ウィンドウを閉じる As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.ウィンドウを閉じる"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(New スライド(0))
        m_ウィンドウを閉じる = False

        frm = New Windows.Forms.Form
        frm.Width = 500
        frm.Height = 300
        frm.Text = "ウィンドウを閉じる"
        frm.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        ' As an owned form it stays in front of the simulation window.
        frm.Owner = Me
        frm.Show()
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_ウィンドウを閉じる Then
            Return ""
        Else
            Return "ウィンドウを閉じる"
        End If
    End Function

    Private Sub frm_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles frm.FormClosed
        m_ウィンドウを閉じる = True
    End Sub
End Class
End Namespace
