' Holds a mail exercise that checks the 宛先 and CC text boxes against Like patterns taken from the
' argument string. Setup passes each text box's location and size to App倍率変換. 判定 returns the names
' of the failing fields.
Namespace Windows7
Public Class CCの利用

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.CCの利用"
        m_ArgmentsPattern判定 = "宛先 As String,CC As String"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(宛先.Location, 宛先.Size)
        App倍率変換(CC.Location, CC.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim myArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        Dim NG理由 As String
        NG理由 = ""

        ' Like treats the expected value as a wildcard pattern, so "*" accepts any text.
        If 宛先.Text Like myArgments.Item(0) = False Then
            NG理由 = "宛先"
        End If

        ' When both fields fail, the result is "宛先" and "CC" separated by CRLF. An empty string
        ' means both matched.
        If CC.Text Like myArgments.Item(1) = False Then
            If NG理由 <> "" Then
                NG理由 &= vbCrLf
            End If
            NG理由 &= "CC"
        End If

        Return NG理由

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
    End Sub

End Class
End Namespace
