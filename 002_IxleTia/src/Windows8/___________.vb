' Opens a window sized from the Setup arguments and checks whether the user has resized it beyond
' limits passed to 判定. Each method parses its argument string with the pattern held in the
' matching field.
Namespace Windows8
Public Class ウィンドウのサイズ変更
    Inherits Simulation基準

    Private frm As Form

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ウィンドウのサイズ変更"
        m_ArgmentsPattern判定 = "ByVal 幅 As Integer, ByVal 高さ As Interger,Optional ByVal 大なり As Boolean = True"
        m_ArgmentsPatternSetup = "ByVal 幅 As Integer, ByVal 高さ As Interger"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim ars As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        frm = New Form
        frm.Icon = Dalrorio.DalrorioIcon
        frm.Width = CInt(ars(0))
        frm.Height = CInt(ars(1))
        frm.Text = "ウィンドウのサイズ変更"
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Owner = Me
        frm.Show()
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim res As String = ""
        Dim ars As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

        ' The third argument sets the direction. True needs each side to end strictly larger than
        ' its limit, and False needs it strictly smaller, so a side equal to its limit is still
        ' reported. For example, with limits 600 and 400, True, and a window 500 wide and 450
        ' high, only the width message is returned.
        If Boolean.Parse(CStr(ars(2))) Then
            If frm.Width <= ars(0) Then
                res = "ウィンドウの幅の変更"
            End If
            If frm.Height <= ars(1) Then
                ' Puts a line break between the two messages when neither side meets its limit.
                If res <> "" Then
                    res += vbCrLf
                End If
                res += "ウィンドウの高さの変更"
            End If
        Else
            If frm.Width >= ars(0) Then
                res = "ウィンドウの幅の変更"
            End If
            If frm.Height >= ars(1) Then
                If res <> "" Then
                    res += vbCrLf
                End If
                res += "ウィンドウの高さの変更"
            End If
        End If

        Return res
    End Function
End Class
End Namespace
