' Steps through four slides by clicking a named リンク area three times, with 戻る stepping back one
' slide, and reports through 判定 whether the third link was followed. 初期設定 builds slides 0 to 3
' with their areas and starts on slide 0. MouseDown moves between slides and sets m_リンク先へジャンプ on
' the step from slide 2 to 3, while MouseMove only changes the cursor over リンク areas. 戻る never
' clears the flag, so going back from slide 3 keeps the task complete.
Namespace WindowsVista
Public Class キーワードの選択

    ''' <summary>
    ''' Set by MouseDown and read by 判定; only 初期設定 sets it to False.
    ''' </summary>
    Private m_リンク先へジャンプ As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.キーワードの選択"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))

        ' Slide 0 has only リンク and slide 3 only 戻る, so slide 0 has no way back and slide 3 no way
        ' forward.
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("リンク", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        Me.m_リンク先へジャンプ = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' The returned name, リンク先へジャンプ, differs from the class name and the Simulation ID, and it is
    ''' returned until the flag is set.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_リンク先へジャンプ = True Then
            Return ""
        End If

        Return "リンク先へジャンプ"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Example: clicking リンク, リンク, 戻る, リンク, リンク goes 0→1→2→1→2→3 and sets the flag on the last
        ' click.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        Me.m_リンク先へジャンプ = True
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub

    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            ' Every slide this class creates falls in 0 To 3, so the outer Case Else is reached
            ' only if another slide ID becomes current.
            Case 0 To 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リンク"
                        ' Slide 3 has no リンク area, so the hand cursor appears only on slides 0 to
                        ' 2.
                        Me.Cursor = Cursors.Hand
                    Case Else
                        Me.Cursor = Cursors.Default
                End Select
            Case Else
                Me.Cursor = Cursors.Default
        End Select

    End Sub

End Class
End Namespace
