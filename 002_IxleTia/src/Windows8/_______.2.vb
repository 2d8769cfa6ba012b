' Completes when the user clicks the 別のタブ area on the first of two slides. The mouse handler
' hit-tests the current slide, moves to slide 1 and sets the flag that 判定 checks. Slide 1 has no
' areas, so further clicks do nothing.
Namespace Windows8
Public Class タブの切り替え

    Private m_タブの切り替え As Boolean

    '----共通関数----
    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows8.タブの切り替え"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("別のタブ", エリア.エリアState.オフ))

        ' Reset so 判定 reports the task name until that click happens.
        m_タブの切り替え = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_タブの切り替え = True Then
            Return ""
        Else
            Return "タブの切り替え"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "別のタブ"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_タブの切り替え = True
                    Case Else
                End Select
            Case Else
        End Select

    End Sub
End Class
End Namespace
