' Simulates deleting a favorite over four slides: お気に入り on slide 0, a right-click on ページ on slide
' 1, 削除 on slide 2, then a confirmation on slide 3. 初期設定 builds the slides and areas,
' MainPictureBox_MouseDown walks through them by current slide ID, and 判定 reads the flag the
' handler sets. Both answers on slide 3 return to slide 0, but only はい counts as success.
Namespace WindowsVista
Public Class お気に入りを削除
    Inherits Simulation基準

    ''' <summary>
    ''' Once True it stays True, even if a later pass through the slides ends in いいえ.
    ''' </summary>
    Private m_お気に入りを削除 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.お気に入りを削除"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("お気に入り", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ページ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("削除", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("はい", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("いいえ", エリア.エリアState.オフ))

        m_お気に入りを削除 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_お気に入りを削除 Then
            Return ""
        Else
            Return "お気に入りを削除"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ページ"
                        ' Only the right button opens slide 2; a left click on ページ leaves slide 1
                        ' showing.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "削除"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        ' Deletion is confirmed, so the stage returns to the start slide and
                        ' success is recorded for 判定.
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        m_お気に入りを削除 = True
                    ' Cancelling restarts the sequence at slide 0 without touching the flag, so 判定
                    ' still returns the task name.
                    Case "いいえ"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub

End Class
End Namespace
