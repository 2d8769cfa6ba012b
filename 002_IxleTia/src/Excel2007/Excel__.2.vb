' Steps a user through launching Excel from a Start menu across five slides, each holding named
' click areas that エリア判定 resolves from the mouse position. 初期設定 builds the slides and areas and
' shows slide 0. MouseDown and MouseMove then move between slides, and a click on Excel on slide 3
' sets the launched flag. 判定 reads only that flag: it returns an empty string once the launch has
' happened and the step name otherwise.
Namespace Excel2007
Public Class Excel起動
    Inherits Simulation基準

    ''' <summary>
    ''' Set only by the Excel click on slide 3 and cleared only in 初期設定, so going back to slide 0
    ''' through 閉じる leaves it True.
    ''' </summary>
    Private m_Excelが起動された As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2007.Excel起動"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("すべてのプログラム", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))

        ステージ.スライドc(2).エリアc.Add(New エリア("Office", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))

        ステージ.スライドc(3).エリアc.Add(New エリア("Access", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("Excel", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("Outlook", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("PowerPoint", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("Publisher", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("Word", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("対象エリア", エリア.エリアState.オフ))

        ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_Excelが起動された = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    ''' <summary>
    ''' An empty result means the task is complete. Closing Excel afterwards does not undo this,
    ''' because nothing here sets the flag back to False.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_Excelが起動された Then
            判定 = ""
        Else
            判定 = "Excelの起動"
        End If
    End Function


    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID

            Case 0 'スタート

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "スタート" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select


            Case 1 'すべてのプログラム

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    ' Clicks on the target area of slide 1 are accepted but change nothing; this
                    ' slide advances only through MouseMove.
                    Case "対象エリア"

                End Select

            Case 2 'Office

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "Office" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "対象エリア"

                End Select

            Case 3 'Microsoft　Office

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "Excel" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_Excelが起動された = True

                    Case "対象エリア"

                End Select

            ' Clicking 閉じる loops back to slide 0, so the sequence can be repeated from the Start
            ' button.
            Case 4 'Excel

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "閉じる" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Hovering over すべてのプログラム on slide 1 advances to slide 2 without a click, and movement on any
    ''' other slide is ignored. Unlike MouseDown, this handler does not call a base implementation
    ''' first.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 1 'すべてのプログラム
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "すべてのプログラム" '★ここをマウスの位置から決定
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select

        End Select
    End Sub

End Class
End Namespace
