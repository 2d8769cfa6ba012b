' Simulates uninstalling an app on a 13-slide stage, where a click in a named area of the current
' slide moves to another slide. A left click on the Start button opens the Start screen (slides 3
' and 4), where a right click on the app tile and its uninstall command reach the program list on
' slide 8. A right click on the Start button (slide 6), or 設定 on the corner charm (slides 1 and
' 2), reaches the control panel on slide 7 and then slide 8. Slides 8 to 11 select the app,
' confirm and close; answering はい sets the flag that 判定 reads.
Namespace Windows81
Partial Public Class アプリのアンインストール
    Private m_アプリのアンインストール As Boolean
    Private flag As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows81.アプリのアンインストール"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ' Slides 0 to 12 are addressed below; slide 12 gets no areas and is the final screen after
        ' 閉じる.
        Me.ステージ.スライドc.Add(13)
        Me.ステージ.スライドc(0).エリアc.Add(New String() _
            {"スタートボタン", "画面右下", "画面右上"})
        Me.ステージ.スライドc(1).エリアc.Add(New String() _
                           {"設定", "スタート", "チャーム外"})
        Me.ステージ.スライドc(2).エリアc.Add("コントロールパネル")
        Me.ステージ.スライドc(3).エリアc.Add("下へ")
        Me.ステージ.スライドc(4).エリアc.Add(New String() _
                                    {"上へ", "アプリ"})
        Me.ステージ.スライドc(5).エリアc.Add("アンインストール")
        Me.ステージ.スライドc(6).エリアc.Add("コントロールパネル")
        Me.ステージ.スライドc(7).エリアc.Add("プログラムのアンインストール")
        Me.ステージ.スライドc(8).エリアc.Add("アプリ")
        Me.ステージ.スライドc(9).エリアc.Add("アンインストール")
        Me.ステージ.スライドc(10).エリアc.Add(New String() _
                                     {"はい", "いいえ"})
        Me.ステージ.スライドc(11).エリアc.Add("閉じる")
        m_アプリのアンインストール = False
        'スライドの初期化
        Me.ステージ.スライドc.SetCurrentスライド(0)


    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub


    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_アプリのアンインストール Then
            Return ""
        End If
        Return "アプリのアンインストール"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' A processed call sets flag, and the next call only clears it and returns, so the slide
        ' logic runs on every other MouseDown; for example, three clicks run it on the first and
        ' third.
        If flag Then
            flag = False
            Return
        End If
        flag = True
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタートボタン"
                        ' The same area branches on the button: a right click opens the slide 6
                        ' menu that leads to コントロールパネル, and any other button goes to the Start
                        ' screen on slide 3.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                        Else

                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "設定"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "スタート"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "チャーム外"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "コントロールパネル"

                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "下へ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "上へ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "アプリ"
                        ' Only a right click on the app tile opens its menu on slide 5; a left
                        ' click does nothing.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        End If

                End Select
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "アンインストール"
                        ' The routes converge here: both this command and slide 7's list item open
                        ' the program list on slide 8.
                        Me.ステージ.スライドc.SetCurrentスライド(8)
                        Me.ステージ.Show()
                End Select
            Case 6
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "コントロールパネル"

                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                End Select
            Case 7
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "プログラムのアンインストール"

                        Me.ステージ.スライドc.SetCurrentスライド(8)
                        Me.ステージ.Show()
                End Select
            Case 8
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "アプリ"

                        Me.ステージ.スライドc.SetCurrentスライド(9)
                        Me.ステージ.Show()
                End Select
            Case 9
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "アンインストール"

                        Me.ステージ.スライドc.SetCurrentスライド(10)
                        Me.ステージ.Show()
                End Select
            Case 10
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    ' Confirming is the only step that sets the completion flag; いいえ returns to
                    ' slide 9 so the choice can be repeated, and closing on slide 11 does not
                    ' change the result.
                    Case "はい"

                        Me.ステージ.スライドc.SetCurrentスライド(11)
                        Me.ステージ.Show()
                        m_アプリのアンインストール = True
                    Case "いいえ"

                        Me.ステージ.スライドc.SetCurrentスライド(9)
                        Me.ステージ.Show()
                End Select
            Case 11
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name

                    Case "閉じる"

                        Me.ステージ.スライドc.SetCurrentスライド(12)
                        Me.ステージ.Show()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Hovering over either right corner of slide 0 opens the charm slide 1; movement on other
    ''' slides is ignored, and unlike MouseDown this handler does not check flag.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画面右下"
                        Me.ステージ.スライドc.SetCurrentスライド(1)


                        Me.ステージ.Show()
                    Case "画面右上"
                        Me.ステージ.スライドc.SetCurrentスライド(1)

                        Me.ステージ.Show()
                End Select
        End Select
    End Sub
End Class
End Namespace
