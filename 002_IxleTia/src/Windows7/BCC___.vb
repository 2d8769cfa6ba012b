' Holds a mail exercise that checks the 宛先 and BCC text boxes against expected patterns. 初期設定
' registers a single slide and makes it current. 判定 reports which fields failed to match.
Namespace Windows7
Public Class BCCの利用

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.BCCの利用"
        m_ArgmentsPattern判定 = "宛先 As String,BCC1 As String,BCC2 As String"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Items 0, 1 and 2 follow the order of the names in m_ArgmentsPattern判定: 宛先, BCC1, BCC2.
        Dim myArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        Dim NG理由 As String
        NG理由 = ""

        If 宛先.Text Like myArgments.Item(0) = False Then
            NG理由 = "宛先"
        End If

        ' The BCC field passes if the two patterns are joined by either ";" or ",". For example,
        ' "a*" and "b*" accept "a1;b2" and "a1,b2" but reject "a1; b2".
        If BCC.Text Like myArgments.Item(1) & ";" & myArgments.Item(2) = False AndAlso BCC.Text Like myArgments.Item(1) & "," & myArgments.Item(2) = False Then
            If NG理由 <> "" Then
                NG理由 &= vbCrLf
            End If
            NG理由 &= "BCC"
        End If

        Return NG理由

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
    End Sub

End Class
End Namespace
