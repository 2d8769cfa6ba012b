' Simulates adding a contact across four slides. Slide 0 opens the address book on slide 1, 新規作成
' there opens the entry slide 2 with the 姓, 名 and メールアドレス boxes shown, and a successful add moves
' on to the confirmation slide 3. The click handler is the only place m_新しい連絡先の登録 becomes True,
' and 判定 combines that flag with Like checks on the three box texts. Each path leaving slide 2
' hides the boxes but does not clear their text, so 判定 sees whatever was last entered.
Namespace Windows8
Public Class 新しい連絡先の登録
    Inherits Simulation基準

    ''' <summary>
    ''' Set to True only after a successful add on slide 2, and only 初期設定 sets it back to False.
    ''' </summary>
    Private m_新しい連絡先の登録 As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.新しい連絡先の登録"
        m_ArgmentsPattern判定 = "姓 As String,名 As String,メールアドレス As String"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc(0).エリアc.Add(New エリア("アドレス帳", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("新規作成", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("アドレス帳に追加", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        m_新しい連絡先の登録 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(姓.Location, 姓.Size) 'App倍率変換前倍率
        App倍率変換(名.Location, 名.Size) 'App倍率変換前倍率
        App倍率変換(メールアドレス.Location, メールアドレス.Size) 'App倍率変換前倍率
    End Sub

    ''' <summary>
    ''' Builds a line-break-separated list of the failed checks, empty when all of them pass. The
    ''' three patterns are read by position, in the order 姓, 名, メールアドレス given in
    ''' m_ArgmentsPattern判定.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As String
        Dim ArgmentsArraylist As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        Dim 姓_Pattern As String = CStr(ArgmentsArraylist(0))
        Dim 名_Pattern As String = CStr(ArgmentsArraylist(1))
        Dim メールアドレス_Pattern As String = CStr(ArgmentsArraylist(2))

        判定 = ""
        ' The flag's name always comes first. So a run that never added a contact and also failed
        ' the 名 pattern yields "新しい連絡先の登録", a line break, then "名".
        If Not m_新しい連絡先の登録 Then 判定 = "新しい連絡先の登録"
        If Not 姓.Text Like 姓_Pattern Then
            If 判定 <> "" Then
                判定 &= ControlChars.NewLine
            End If
            判定 &= "姓"
        End If
        If Not 名.Text Like 名_Pattern Then
            If 判定 <> "" Then
                判定 &= ControlChars.NewLine
            End If
            判定 &= "名"
        End If
        If Not メールアドレス.Text Like メールアドレス_Pattern Then
            If 判定 <> "" Then
                判定 &= ControlChars.NewLine
            End If
            判定 &= "メールアドレス"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アドレス帳"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            ' 閉じる on slide 1 goes straight back to slide 0. The boxes are not visible on this
            ' slide, so there is nothing to hide.
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新規作成"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        姓.Visible = True
                        名.Visible = True
                        メールアドレス.Visible = True
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アドレス帳に追加"
                        ' All three boxes must be non-empty before the add goes through. Otherwise
                        ' the click does nothing and slide 2 stays open with its boxes shown.
                        ' Non-empty text that is still wrong can pass this test and later be
                        ' rejected by the 判定 patterns.
                        If 姓.Text <> "" AndAlso 名.Text <> "" AndAlso メールアドレス.Text <> "" Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            m_新しい連絡先の登録 = True
                            姓.Visible = False
                            名.Visible = False
                            メールアドレス.Visible = False
                        End If
                    ' Both buttons go back to the address book on slide 1, not to slide 0, and
                    ' leave the flag unchanged.
                    Case "閉じる", "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        姓.Visible = False
                        名.Visible = False
                        メールアドレス.Visible = False
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        姓.Visible = False
                        名.Visible = False
                        メールアドレス.Visible = False
                End Select
        End Select
    End Sub
End Class
End Namespace
