' Opens a separate 500 by 300 window owned by this form as soon as 初期設定 runs, and counts the task
' done once that window is closed. Setup takes no arguments and does nothing.
Namespace Windows7
Public Class ウィンドウを閉じる
    ''' <summary>
    ''' WithEvents is required so the Handles clause on frm_FormClosed receives the window's closed
    ''' event.
    ''' </summary>
    Private WithEvents frm As Form
    Dim m_ウィンドウを閉じる As Boolean


    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.ウィンドウを閉じる"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))

        m_ウィンドウを閉じる = False

        frm = New Form
        frm.Icon = DalrorioIcon
        frm.Width = 500
        frm.Height = 300

        frm.Text = "ウィンドウを閉じる"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Owner = Me
        frm.Show()

        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(Argments As String)


    End Sub

    Public Overrides Function 判定(Argments As String) As String

        If m_ウィンドウを閉じる Then
            Return ""
        Else
            Return "ウィンドウを閉じる"
        End If

    End Function

    Private Sub frm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles frm.FormClosed
        m_ウィンドウを閉じる = True
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
End Class
End Namespace
