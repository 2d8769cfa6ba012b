' Tracks three mouse actions on this simulation's controls: a left-button press on クリック, a
' right-button press on 右クリック and a double-click on ダブルクリック. Each handler hides its control and
' label and sets a flag. 判定 lists the actions whose flags are still unset, and the flags are reset
' only in 初期設定.
Namespace Windows8
Public Class クリックとダブルクリック
    Inherits Simulation基準

    Private m_クリック, m_右クリック, m_ダブルクリック As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.クリックとダブルクリック"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        m_クリック = False
        m_右クリック = False
        m_ダブルクリック = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Unfinished actions are joined with line breaks in a fixed order. For example, if only
        ' the left click has been done, the result is 右クリック, a line break, then ダブルクリック. Once all
        ' three are done, the result is empty.
        Dim res As String = ""

        If m_クリック = False Then
            If res = "" Then
                res = "クリック"
            Else
                res += vbCrLf & "クリック"
            End If
        End If

        If m_右クリック = False Then
            If res = "" Then
                res = "右クリック"
            Else
                res += vbCrLf & "右クリック"
            End If
        End If

        If m_ダブルクリック = False Then
            If res = "" Then
                res = "ダブルクリック"
            Else
                res += vbCrLf & "ダブルクリック"
            End If
        End If

        Return res
    End Function

    Private Sub クリック_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles クリック.MouseDown
        ' Presses of other buttons on this control do not count.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            クリック.Visible = False
            Labelクリック.Visible = False
            m_クリック = True
        End If
    End Sub

    Private Sub 右クリック_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles 右クリック.MouseDown
        ' Only the right button counts here. Hiding the control afterwards stops it from being
        ' pressed again.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            右クリック.Visible = False
            Label右クリック.Visible = False
            m_右クリック = True
        End If
    End Sub

    Private Sub ダブルクリック_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ダブルクリック.DoubleClick
        ダブルクリック.Visible = False
        Labelダブルクリック.Visible = False
        m_ダブルクリック = True
    End Sub
End Class
End Namespace
