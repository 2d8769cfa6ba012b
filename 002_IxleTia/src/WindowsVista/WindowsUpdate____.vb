' Walks the user through a five-slide click sequence and records whether the last step was
' reached, which 判定 reports. 初期設定 builds slides 0 to 4 with their named areas and starts on slide
' 0. MouseDown and MouseMove then switch slides according to which named area lies under the
' pointer. The flag m_WindowsUpdate手動実行 is shared between MouseDown, which sets it on the final
' click, and 判定, which reads it; only 初期設定 sets it back to False.
Namespace WindowsVista
Public Class WindowsUpdate手動実行

    ''' <summary>
    ''' Becomes True only when the インストール area on slide 3 is clicked, and 判定 returns an empty string
    ''' from then on.
    ''' </summary>
    Private m_WindowsUpdate手動実行 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.WindowsUpdate手動実行"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        ' 対象エリア on slides 1 and 2 is matched by an empty Case, so clicks inside it leave the slide
        ' unchanged, while clicks anywhere else return to slide 0.
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("WindowsUpdate", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("インストール", エリア.エリアState.オフ))

        Me.m_WindowsUpdate手動実行 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the sequence is complete and otherwise the name of the
    ''' unfinished task; Argments is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_WindowsUpdate手動実行 = True Then
            Return ""
        End If

        Return "WindowsUpdate手動実行"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Example: on slide 2, clicking WindowsUpdate jumps straight to slide 3, while clicking
        ' outside both named areas resets to slide 0, so the path must be repeated from スタート.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "対象エリア"
                    ' Clicking the すべてのプログラム area also lands here and returns to slide 0, because
                    ' slide 2 is reached only by hovering in MouseMove.
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "WindowsUpdate"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "対象エリア"
                    Case Else
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "インストール"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' Set after the switch to slide 4, and slide 4 has no branch, so later
                        ' clicks change nothing.
                        Me.m_WindowsUpdate手動実行 = True
                    Case Else
                End Select
        End Select
    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        ' Only slide 1 reacts to pointer movement: hovering over すべてのプログラム advances to slide 2
        ' without a click.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "すべてのプログラム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select

        End Select

    End Sub

End Class
End Namespace
