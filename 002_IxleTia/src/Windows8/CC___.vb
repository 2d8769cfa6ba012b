' Checks two text fields against patterns supplied in Argments; its single slide has no areas, so
' clicks change nothing.
Namespace Windows8
Partial Public Class CCの利用

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows8.CCの利用"
        Me.m_ArgmentsPattern判定 = "宛先 As String,CC As String"
        Me.m_ArgmentsPatternSetup = ""

        '全てのスライドの構成を作る
        Me.ステージ.スライドc.Add(New スライド(0))

        '初期状態をセット
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)
        Dalrorio.App倍率変換(宛先.Location, 宛先.Size)
        Dalrorio.App倍率変換(CC.Location, CC.Size)
    End Sub

    Public Overrides Function 判定(Argments As String) As String
        ' Args(0) is the 宛先 pattern and Args(1) is the CC pattern, in m_ArgmentsPattern判定 order.
        Dim Args As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

        Dim ErrMsg As String = ""

        ' Uses VB Like, so the pattern "*@*" accepts "a@b". Failing names are joined with vbCrLf,
        ' and if none fail the result is empty.
        If Not 宛先.Text Like Args(0) Then ErrMsg = "宛先"
        If Not CC.Text Like Args(1) Then
            If ErrMsg <> "" Then ErrMsg = ErrMsg & vbCrLf
            ErrMsg = ErrMsg & "CC"
        End If

        Return ErrMsg
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
    End Sub

End Class
End Namespace
