' Simulates restoring an item from the recycle bin as a five-slide sequence driven by clicks on
' named areas of MainPictureBox. 初期設定 builds the slides and their areas. MainPictureBox_MouseDown
' picks the next slide from the current slide ID and the area name under the pointer. 判定 reports
' completion from m_ごみ箱から戻す. The required path is slide 0 to 1 to 2 to 3 to 4, and each "閉じる" area
' returns to slide 0.
Namespace Windows8
Public Class ごみ箱から戻す
    Inherits IxleTia.Simulation基準

    ''' <summary>
    ''' Set only by clicking "元に戻す" on slide 3; nothing in this class clears it afterwards except
    ''' 初期設定, so returning to slide 0 keeps the exercise complete.
    ''' </summary>
    Private m_ごみ箱から戻す As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ごみ箱から戻す"
        m_ArgmentsPattern判定 = "" 'Eventで使用する変数のパターン
        m_ArgmentsPatternSetup = "" 'Eventで使用する変数のパターン
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ごみ箱", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("管理", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("元に戻す", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        m_ごみ箱から戻す = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Returns an empty string once the restore step was reached, and otherwise the exercise name.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_ごみ箱から戻す Then
            Return ""
        Else
            Return "ごみ箱から戻す"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)


        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ごみ箱"
                        ' Only the second press of a double-click (Clicks = 2) opens slide 1; a
                        ' single press on the bin does nothing.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If

                End Select

            Case 1
                ' Clicks outside the listed areas match no Case and leave the current slide
                ' unchanged.
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "管理"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "元に戻す"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' The flag is set at the same time slide 4 is shown, so 判定 reports
                        ' completion even if the user later closes back to slide 0.
                        m_ごみ箱から戻す = True
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select

        End Select

    End Sub

End Class
End Namespace
