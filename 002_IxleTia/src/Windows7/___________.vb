' Opens a window at the width and height passed to Setup, then 判定 checks whether it was resized
' past those values. The third 判定 argument sets the direction: True requires a larger window,
' False a smaller one. Each dimension not yet past its limit adds one line to the message. Setup
' must run before 判定, because frm is created only there.
Namespace Windows7
Public Class ウィンドウのサイズ変更

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.ウィンドウのサイズ変更"
        m_ArgmentsPattern判定 = "ByVal 幅 As Integer, ByVal 高さ As Interger,Optional ByVal 大なり As Boolean = True"
        m_ArgmentsPatternSetup = "ByVal 幅 As Integer, ByVal 高さ As Interger"

        Me.ステージ.スライドc.Add(New スライド(0))

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Dim frm As Form

    Public Overrides Sub Setup(Argments As String)

        Dim p As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        frm = New Form
        frm.Icon = DalrorioIcon
        frm.Width = p(0)
        frm.Height = p(1)
        frm.Text = "ウィンドウのサイズ変更"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Owner = Me
        frm.Show()
    End Sub



    Public Overrides Function 判定(Argments As String) As String

        Dim Message As String = ""

        Dim p As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        ' With True and limits of 400 by 300, a 500 by 300 window passes on width. Height fails
        ' because 300 <= 300, so only ウィンドウの高さの変更 is returned; an equal size counts as unchanged.
        If Boolean.Parse(p(2)) Then
            If frm.Width <= p(0) Then
                Message = "ウィンドウの幅の変更"
            End If
            If frm.Height <= p(1) Then
                If Message <> "" Then
                    Message = Message + vbNewLine
                End If
                Message = Message + "ウィンドウの高さの変更"
            End If

        Else
            If frm.Width >= p(0) Then
                Message = "ウィンドウの幅の変更"
            End If
            If frm.Height >= p(1) Then
                If Message <> "" Then
                    Message = Message + vbNewLine
                End If
                Message = Message + "ウィンドウの高さの変更"
            End If
        End If
        Return Message
    End Function

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
End Class
End Namespace
