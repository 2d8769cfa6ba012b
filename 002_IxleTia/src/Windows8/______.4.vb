' Simulates sending a mail over two slides. On slide 0, 新規作成 opens slide 1 and shows the 宛先, 件名
' and 本文 boxes. On slide 1, 送信 and 閉じる both return to slide 0 and hide the boxes, but only 送信 sets
' m_メールの送信. 判定 later checks that flag and compares the box texts against patterns the caller
' supplies. 初期設定 must build the slides and areas first, because the click handler looks up areas
' by name on the current slide.
Namespace Windows8
Public Class メールの送信
    Inherits Simulation基準

    ''' <summary>
    ''' Becomes True once 送信 is clicked, and only 初期設定 sets it back to False, so closing the window
    ''' afterwards keeps the completed state.
    ''' </summary>
    Private m_メールの送信 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.メールの送信"
        m_ArgmentsPattern判定 = "宛先 As String,件名 As String,本文 As String"
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc(0).エリアc.Add(New エリア("新規作成", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        m_メールの送信 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(宛先.Location, 宛先.Size) 'App倍率変換前倍率
        App倍率変換(件名.Location, 件名.Size) 'App倍率変換前倍率
        App倍率変換(本文.Location, 本文.Size) 'App倍率変換前倍率
    End Sub

    ''' <summary>
    ''' Returns an empty string when every check passes, otherwise the names of the failed checks
    ''' joined by line breaks. For example, with the flag still False and only 件名 failing, the
    ''' result is "メールの送信", a line break, then "件名".
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As String
        Dim ArgmentsArraylist As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        Dim 宛先_Pattern As String = CStr(ArgmentsArraylist(0))
        Dim 件名_Pattern As String = CStr(ArgmentsArraylist(1))
        Dim 本文_Pattern As String = CStr(ArgmentsArraylist(2))

        判定 = ""
        If Not m_メールの送信 Then 判定 = "メールの送信"
        ' Like uses Visual Basic pattern syntax, so a pattern of "*" accepts any text, including
        ' empty text. The boxes are never cleared here, so the text last typed is what gets
        ' judged.
        If Not 宛先.Text Like 宛先_Pattern Then
            If 判定 <> "" Then
                判定 &= ControlChars.NewLine
            End If
            判定 &= "宛先"
        End If
        If Not 件名.Text Like 件名_Pattern Then
            If 判定 <> "" Then
                判定 &= ControlChars.NewLine
            End If
            判定 &= "件名"
        End If
        If Not 本文.Text Like 本文_Pattern Then
            If 判定 <> "" Then
                判定 &= ControlChars.NewLine
            End If
            判定 &= "本文"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新規作成"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                        宛先.Visible = True
                        件名.Visible = True
                        本文.Visible = True
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "送信"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' Sending is recorded without looking at the box contents, which 判定 checks
                        ' separately.
                        m_メールの送信 = True

                        宛先.Visible = False
                        件名.Visible = False
                        本文.Visible = False
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()

                        宛先.Visible = False
                        件名.Visible = False
                        本文.Visible = False
                End Select
        End Select
    End Sub
End Class
End Namespace
