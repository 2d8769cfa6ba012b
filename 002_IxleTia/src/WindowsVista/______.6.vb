' Simulates a one-click task: slide 0 carries a single クイックタブ area, and clicking it switches the
' stage to slide 1 and sets m_クイックタブ, which 判定 then reports as an empty string instead of the task
' name. 初期設定 must run first, since it creates both slides and starts on slide 0.
Namespace WindowsVista
Public Class クイックタブ
    Inherits Simulation基準

    Private m_クイックタブ As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.クイックタブ"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("クイックタブ", エリア.エリアState.オフ))

        m_クイックタブ = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_クイックタブ Then
            Return ""
        Else
            Return "クイックタブ"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Only slide 0 is handled, so once slide 1 is showing, further clicks change nothing.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "クイックタブ"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        m_クイックタブ = True
                    Case Else
                End Select
        End Select
    End Sub

End Class
End Namespace
