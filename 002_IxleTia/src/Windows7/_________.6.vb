' Simulates attaching a file and sending it. Slide 0 opens the attachment step, slides 1 and 2
' pick the file, slide 3 sends, and slide 4 is the finished state. Only the 送信 click on slide 3
' sets m_添付ファイルの送信, which 判定 reports.
Namespace Windows7
Partial Public Class 添付ファイルの送信

    Private m_添付ファイルの送信 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows7.添付ファイルの送信"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))

        ステージ.スライドc(0).エリアc.Add(New エリア("添付", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ), New エリア("開く", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))

        m_添付ファイルの送信 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


        '処理なし

    End Sub

    ''' <summary>
    ''' Ignores its arguments. It returns an empty string once sending has happened, otherwise the
    ''' label of the pending step.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_添付ファイルの送信 = True Then
            Return ""
        Else
            Return "添付ファイルの送信 "
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        Dim エリア名 As String

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "添付"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ファイル"
                        ' A double click raises MouseDown twice. The first press, with Clicks 1,
                        ' moves to slide 2. The second, with Clicks 2, reaches the slide 2 branch
                        ' and moves to slide 3.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        Else
                            ステージ.スライドc.SetCurrentスライド(2)
                            ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 2
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ファイル"
                        ' A single click on the already selected file keeps slide 2. Only a double
                        ' click or 開く moves on.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                        End If
                    Case "開く"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "送信"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()

                        ' The flag is set after the slide change and is cleared only by 初期設定.
                        m_添付ファイルの送信 = True
                        
                    Case Else
                End Select
        End Select


    End Sub

End Class
End Namespace
