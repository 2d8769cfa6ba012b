' Setup opens a window whose starting width and height come from its arguments. 判定 compares the
' window's current size with threshold arguments and lists each dimension that still has to
' change, one per line. Its optional third argument sets the direction: True (the default)
' requires the window to become larger than the thresholds, and False requires it to become
' smaller. frm is created only in Setup, so Setup must run before 判定.
Namespace WindowsVista
Public Class ウィンドウのサイズ変更
    Inherits Simulation基準

    Dim frm As Windows.Forms.Form

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.ウィンドウのサイズ変更"
        ' Arguments are, in order, width, height and the optional direction flag.
        m_ArgmentsPattern判定 = "ByVal 幅 As Integer, ByVal 高さ As Interger,Optional ByVal 大なり As Boolean = True"
        m_ArgmentsPatternSetup = "ByVal 幅 As Integer, ByVal 高さ As Interger"
        ステージ.スライドc.Add(New スライド(0))

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


        ' Index 0 is the starting width and index 1 the starting height.
        Dim ArgmentsList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        frm = New Windows.Forms.Form
        frm.Width = CInt(ArgmentsList(0))
        frm.Height = CInt(ArgmentsList(1))
        frm.Text = "ウィンドウのサイズ変更"
        frm.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        frm.Owner = Me
        frm.Show()
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim result As String = ""
        Dim ArgmentsList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

        ' Example: thresholds 400 and 300 with True on an 400x350 window leave the width unchanged
        ' enough (400 <= 400), so only "ウィンドウの幅の変更" is returned.
        If Boolean.Parse(ArgmentsList(2)) Then
            If frm.Width <= ArgmentsList(0) Then
                result = "ウィンドウの幅の変更"
            End If
            If frm.Height <= ArgmentsList(1) Then
                ' Adds a line break only when the width item is already present, so the lines
                ' never start with a break.
                If result <> "" Then
                    result &= vbCrLf
                End If
                result &= "ウィンドウの高さの変更"
            End If
        Else
            ' With False, a dimension is still pending while it is at or above its threshold.
            If frm.Width >= ArgmentsList(0) Then
                result = "ウィンドウの幅の変更"
            End If
            If frm.Height >= ArgmentsList(1) Then
                If result <> "" Then
                    result &= vbCrLf
                End If
                result &= "ウィンドウの高さの変更"
            End If
        End If


        ' An empty result means both dimensions meet the condition.
        Return result
    End Function

End Class
End Namespace
