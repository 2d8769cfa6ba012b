' Checks three mouse gestures, each performed on its own control. When the correct gesture is made
' on a control, its handler hides that control and its label and sets a flag. 判定 lists every
' gesture whose flag is still False.
Namespace WindowsVista
Public Class クリックとダブルクリック
    Inherits Simulation基準

    Private m_クリック As Boolean
    Private m_右クリック As Boolean
    Private m_ダブルクリック As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.クリックとダブルクリック"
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

    ''' <summary>
    ''' Items come in a fixed order: click, right click, double click. For example, if only the
    ''' right click is done, the result is "クリック" and "ダブルクリック" separated by vbCrLf.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim result As String = ""
        If m_クリック = False Then
            If result = "" Then
                result = "クリック"
            Else
                result &= vbCrLf & "クリック"
            End If
        End If
        If m_右クリック = False Then
            If result = "" Then
                result = "右クリック"
            Else
                result &= vbCrLf & "右クリック"
            End If
        End If
        If m_ダブルクリック = False Then
            If result = "" Then
                result = "ダブルクリック"
            Else
                result &= vbCrLf & "ダブルクリック"
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Only the left button counts, so a right-button press on this control does nothing.
    ''' </summary>
    Private Sub クリック_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles クリック.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            クリック.Visible = False
            Labelクリック.Visible = False
            m_クリック = True
        End If
    End Sub

    ''' <summary>
    ''' Only the right button counts here.
    ''' </summary>
    Private Sub 右クリック_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles 右クリック.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            右クリック.Visible = False
            Label右クリック.Visible = False
            m_右クリック = True
        End If
    End Sub

    ''' <summary>
    ''' Handled through the DoubleClick event rather than MouseDown, so no button check is made.
    ''' </summary>
    Private Sub ダブルクリック_DoubleClick(sender As Object, e As System.EventArgs) Handles ダブルクリック.DoubleClick
        ダブルクリック.Visible = False
        Labelダブルクリック.Visible = False
        m_ダブルクリック = True

    End Sub
End Class
End Namespace
