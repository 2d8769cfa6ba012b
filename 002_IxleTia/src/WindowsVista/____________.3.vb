' Checks a two-click task: hit ツール on slide 0, then 差出人の追加 on slide 1. MainPictureBox_MouseDown
' switches between the two slides and sets the completion flag. 判定 turns that flag into an empty
' string on success, or the task name on failure.
Namespace WindowsVista
Public Class 差出人をアドレス帳に追加
    Private m_差出人をアドレス帳に追加 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.差出人をアドレス帳に追加"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0)) 'スライドID

        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("差出人の追加", エリア.エリアState.オフ))

        m_差出人をアドレス帳に追加 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
    ''' <summary>
    ''' The task name is returned as the failure message until the flag is set.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_差出人をアドレス帳に追加 Then
            Return ""
        End If

        Return "差出人をアドレス帳に追加"
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e) 'クリックの追加 mousedownのオーバーライド

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case ("ツール")
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' This returns to slide 0 and sets the flag. Nothing in this class clears it,
                    ' so repeating the sequence changes nothing.
                    Case ("差出人の追加")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        m_差出人をアドレス帳に追加 = True
                End Select

        End Select

    End Sub

End Class
End Namespace
