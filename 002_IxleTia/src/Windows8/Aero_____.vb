' Simulates a toggle: clicking the "Aeroプレビュー" area on slide 0 shows slide 1 and sets the flag
' that 判定 reads, and clicking it on slide 1 shows slide 0 again. 初期設定 must add both slides before
' MouseDown indexes them.
Namespace Windows8
Public Class Aeroプレビュー
    ''' <summary>
    ''' Cleared only in 初期設定, so going back to slide 0 still counts as done.
    ''' </summary>
    Private m_Aeroプレビュー As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Windows8.Aeroプレビュー"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        '全てのスライドの構成を作る
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        'スライド[0]
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("Aeroプレビュー", エリア.エリアState.オフ))

        'スライド[1]
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("Aeroプレビュー", エリア.エリアState.オフ))

        '初期状態をセット
        Me.m_Aeroプレビュー = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)
    End Sub

    ''' <summary>
    ''' An empty string means success; otherwise the simulation's name is returned. Argments is
    ''' unused.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If Me.m_Aeroプレビュー = True Then
            Return ""
        End If

        Return "Aeroプレビュー"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' Static, so it persists between calls: the MouseDown right after a slide change is
        ' swallowed, so the second press of a double-click cannot flip straight back.
        Static OK As Boolean
        MyBase.MainPictureBox_MouseDown(sender, e)

        If OK = True Then
            OK = False
            Exit Sub
        End If

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Aeroプレビュー"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        Me.m_Aeroプレビュー = True
                        OK = True
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Aeroプレビュー"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        OK = True
                End Select
        End Select
    End Sub

End Class
End Namespace
