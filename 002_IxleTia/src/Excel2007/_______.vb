' Models opening print preview from Excel's Office menu over four slides. A click on the Office
' button moves from slide 0 to 1, and hovering over 印刷 moves from 1 to 2. Clicking 印刷プレビュー moves
' to slide 3, which has no areas, and sets the completion flag. 判定 returns an empty string once
' that flag is set and 印刷プレビュー otherwise.
Namespace Excel2007
Public Class 印刷プレビュー
    Inherits Simulation基準

    ''' <summary>
    ''' Cleared only in 初期設定, and slide 3 offers no path back, so once set it stays set.
    ''' </summary>
    Private m_印刷プレビュー As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2007.印刷プレビュー"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))

        ステージ.スライドc(0).エリアc.Add(New エリア("Officeボタン", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("印刷", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("印刷プレビュー", エリア.エリアState.オフ))

        m_印刷プレビュー = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_印刷プレビュー Then
            判定 = ""
        Else
            判定 = "印刷プレビュー"
        End If
    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID

            Case 0 'ExcelのOfficeボタン

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "Officeボタン" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select

            ' Clicks on the menu slide do nothing; it advances only when MouseMove finds the
            ' pointer over 印刷.
            Case 1 'ExcelのOfficeメニュー

            Case 2 '印刷プレビュー

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "印刷プレビュー" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        m_印刷プレビュー = True
                End Select

        End Select

    End Sub


    ''' <summary>
    ''' Unlike MouseDown, this handler does not call the base implementation, and it acts only on
    ''' slide 1.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1 'ExcelのOfficeメニュー
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "印刷" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select

        End Select
    End Sub

End Class
End Namespace
