' Simulates uninstalling a program through the charm bar, using ten slides and two mouse handlers.
' MouseMove drives the first two slides: hovering a right screen corner on slide 0 opens the charm
' bar (slide 1), and hovering the bar opens slide 2, while moving outside it falls back to slide
' 0. MouseDown then walks slides 2 to 8 through settings, control panel, the uninstall list and a
' confirmation, and "はい" on slide 7 sets the flag that 判定 reports. Most "閉じる" and "チャームバー外" clicks
' restart from slide 0, and the final close on slide 8 leads to slide 9, which has no areas.
Namespace Windows8
Public Class プログラムのアンインストール
    Inherits Simulation基準

    Dim m_プログラムのアンインストール As Boolean

#Region "set"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.プログラムのアンインストール"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(10)

        ステージ.スライドc(0).エリアc.Add(New String() {"画面右下", "画面右上"})
        ステージ.スライドc(1).エリアc.Add(New String() {"チャームバー", "チャームバー外"})
        ステージ.スライドc(2).エリアc.Add(New String() {"設定", "チャームバー外"})
        ステージ.スライドc(3).エリアc.Add(New String() {"コントロールパネル", "チャームバー外"})
        ステージ.スライドc(4).エリアc.Add(New String() {"プログラムのアンインストール", "閉じる"})
        ステージ.スライドc(5).エリアc.Add(New String() {"プログラム", "閉じる"})
        ステージ.スライドc(6).エリアc.Add(New String() {"アンインストール", "閉じる"})
        ステージ.スライドc(7).エリアc.Add(New String() {"はい", "いいえ"})
        ステージ.スライドc(8).エリアc.Add("閉じる")

        m_プログラムのアンインストール = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
#End Region
#Region "must"
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim 結果 As String

        If m_プログラムのアンインストール Then
            結果 = ""
        Else
            結果 = "プログラムのアンインストール"
        End If

        Return 結果
    End Function
#End Region
#Region "event"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Slides 0 and 1 are handled by hover in MainPictureBox_MouseMove, so clicks there do
            ' nothing.
            Case 0

            Case 1

            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "チャームバー外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "コントロールパネル"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "チャームバー外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プログラムのアンインストール"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 5
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "プログラム"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 6
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アンインストール"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 7
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "はい"
                        ステージ.スライドc.SetCurrentスライド(8)
                        ステージ.Show()

                        ' The flag becomes True here, before slides 8 and 9, so closing afterwards
                        ' is not needed for 判定 to report success.
                        m_プログラムのアンインストール = True
                    ' Declining returns to the uninstall slide rather than restarting, so the
                    ' confirmation can be reached again with one click.
                    Case "いいえ"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                End Select
            Case 8
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(9)
                        ステージ.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Declared Overloads and, unlike MouseDown, does not call the base handler; it reacts on every
    ''' pointer move, so on slide 0 merely passing over a corner area switches slides.
    ''' </summary>
    Protected Overloads Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画面右下", "画面右上"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select

            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "チャームバー"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()

                    Case "チャームバー外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select
    End Sub
#End Region
End Class
End Namespace
