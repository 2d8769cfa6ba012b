' Simulates a five-slide exercise in which mouse clicks on named areas of the current slide move
' the stage between slides. 初期設定 builds the slides and their areas, and MouseDown routes each
' click by slide ID and area name. The path to completion runs from 宛先 on slide 0 to a name on
' slide 1 or 2, then OK on slide 3. Only that last click sets the flag that 判定 reports.
Namespace Windows7
Public Class 連絡先の利用
    Inherits Simulation基準
    ''' <summary>
    ''' Set to True only by OK on slide 3, and read by 判定; once set, nothing in this class clears it
    ''' except 初期設定.
    ''' </summary>
    Private m_連絡先の利用 As Boolean
    ''' <summary>
    ''' Slide 4 gets no areas and MouseDown has no case for it, so it is the end state where clicks
    ''' change nothing.
    ''' </summary>
    Protected Overloads Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows7.連絡先の利用"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("名前", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(2).エリアc.Add(New エリア("名前", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_連絡先の利用 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Argments is ignored; the result is the empty string once the task is done, otherwise the
    ''' non-empty step name.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_連絡先の利用 = True Then
            Return ""
        Else
            Return "連絡先の利用"
        End If

    End Function


    ''' <summary>
    ''' The base handler runs first; the rest dispatches on the current slide and the name of the
    ''' area under the click point.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)


        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "宛先"

                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                End Select


            Case 1

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "名前"

                        ' A double click arrives as two presses: the first, with Clicks = 1, moves
                        ' to slide 2; the second, with Clicks = 2, is then handled by the slide 2
                        ' case and goes on to slide 3.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        Else
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If


                    Case "OK"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case "キャンセル"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case "閉じる"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                End Select

            Case 2

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "名前"

                        ' On slide 2 a single click on 名前 does nothing, so the selection stays
                        ' shown.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        End If


                    Case "宛先"

                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()

                    Case "OK"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case "キャンセル"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case "閉じる"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                End Select

            Case 3

                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' OK here is the only way to slide 4 and to completion.
                    Case "OK"

                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()

                        m_連絡先の利用 = True


                    ' Cancel and close return to slide 0 without touching the flag.
                    Case "キャンセル"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                    Case "閉じる"

                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                End Select

        End Select
    End Sub

End Class
End Namespace
