' Opens a small window owned by this one and reports the task done once that window's top-left
' corner sits at the screen origin. Setup must run before 判定, since frm1 is only created there.
Imports System.Windows.Forms

Namespace Windows8
Public Class スナップ

#Region " Form をビルトイン版の動作と変更する方法の CODE "

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.スナップ"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim フォームの幅 As Integer = 300
        Dim フォームの高さ As Integer = 200
        frm1 = New System.Windows.Forms.Form()
        frm1.Icon = Dalrorio.DalrorioIcon
        frm1.Width = フォームの幅
        frm1.Height = フォームの高さ
        frm1.Text = "ウィンドウ"
        frm1.Location = New System.Drawing.Point(0, 0)
        frm1.WindowState = FormWindowState.Normal
        ' CenterScreen overrides the (0,0) Location when the window is shown, so the window starts
        ' centred and the check in 判定 fails until the window is moved.
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.Owner = Me
        frm1.Show()
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If frm1.Location = New System.Drawing.Point(0, 0) Then
            Return ""
        Else
            Return "スナップ"
        End If
    End Function
    Private frm1 As System.Windows.Forms.Form

#End Region

End Class
End Namespace
