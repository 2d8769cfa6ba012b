' Runs a two-slide exercise in which a click on the area 別のタブ on slide 0 shows slide 1 and sets
' m_タブの切り替え. 判定 returns an empty string once that flag is set and the text タブの切り替え until then.
Namespace Windows7
Public Class タブの切り替え

    Private m_タブの切り替え As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.タブの切り替え"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("別のタブ", エリア.エリアState.オフ))

        m_タブの切り替え = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_タブの切り替え Then
            Return ""
        Else
            Return "タブの切り替え"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Slide 1 has no Case, so clicks after the switch have no effect and the flag stays True.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "別のタブ"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_タブの切り替え = True
                End Select

        End Select
    End Sub

End Class
End Namespace
