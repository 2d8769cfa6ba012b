' Runs a six-slide click-through with three text inputs. It checks both that the add step was
' confirmed and that the entered texts match expected patterns. 初期設定 builds the slides and areas,
' and Setup adjusts the three input boxes. MainPictureBox_MouseDown moves between slides and shows
' or hides the boxes. 判定 compares the boxes' text with patterns taken from its argument string.
' The completion flag is set by 追加 and cleared if slide 3 is cancelled, so 判定 reflects the latest
' confirmation.
Namespace WindowsVista
Public Class 新しい連絡先の登録
    Private m_新しい連絡先の登録 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.新しい連絡先の登録"

        ' 判定 expects three values in this order. GetArgments splits the argument string by this
        ' pattern into Args(0) to Args(2).
        m_ArgmentsPattern判定 = "性 As String,名 As String,メールアドレス As String"
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0)) 'スライドID

        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))

        ステージ.スライドc(0).エリアc.Add(New エリア("アドレス帳", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("新しい連絡先", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(2).エリアc.Add(New エリア("追加", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_新しい連絡先の登録 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        ' Applies App倍率変換 once to each input box's location and size; Argments plays no part.
        App倍率変換(性.Location, 性.Size)
        App倍率変換(名.Location, 名.Size)
        App倍率変換(メールアドレス.Location, メールアドレス.Size)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String

        ' Args follows the order of m_ArgmentsPattern判定: the 姓 pattern, then the 名 pattern, then
        ' the メールアドレス pattern.
        Dim Args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        Dim 姓 As String = CStr(Args(0))
        Dim 名 As String = CStr(Args(1))
        Dim メールアドレス As String = CStr(Args(2))

        ' msg collects one line per failed check, joined by vbCrLf. An empty result means every
        ' check passed.
        Dim msg As String = ""
        If m_新しい連絡先の登録 = False Then
            msg = "新しい連絡先の登録"
        End If

        ' Like and = share precedence and evaluate left to right, so this reads (性.Text Like 姓) =
        ' False. The local 姓 holds the pattern, while 性 is the input box. Example: 性.Text "Abc"
        ' against pattern "A*" passes. If the flag is set and both other checks fail, msg ends as
        ' "名" & vbCrLf & "メールアドレス".
        If 性.Text Like 姓 = False Then
            If msg <> "" Then msg &= vbCrLf
            msg = msg & "姓"
        End If
        ' Me. is required because the local 名 holds the pattern and hides the input box of the
        ' same name.
        If Me.名.Text Like 名 = False Then
            If msg <> "" Then msg &= vbCrLf
            msg = msg & "名"
        End If
        If Me.メールアドレス.Text Like メールアドレス = False Then
            If msg <> "" Then msg &= vbCrLf
            msg = msg & "メールアドレス"
        End If

        Return msg
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e) 'クリックの追加 mousedownのオーバーライド

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case ("アドレス帳")
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' The input boxes are visible only while slides 2 and 3 are showing. Every way
                    ' out of those slides hides them again.
                    Case ("新しい連絡先")
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        性.Visible = True
                        名.Visible = True
                        メールアドレス.Visible = True
                    Case ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case ("追加")
                        ' The click advances only when all three boxes are non-empty; otherwise it
                        ' is ignored and slide 2 stays. Only emptiness is checked here, and
                        ' pattern matching is left to 判定.
                        If 性.Text <> "" AndAlso 名.Text <> "" AndAlso メールアドレス.Text <> "" Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            m_新しい連絡先の登録 = True
                        End If
                    ' Hiding the boxes does not clear their text, so reopening 新しい連絡先 shows the
                    ' earlier input.
                    Case ("OK")
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        性.Visible = False
                        名.Visible = False
                        メールアドレス.Visible = False
                    Case ("キャンセル"), ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                        性.Visible = False
                        名.Visible = False
                        メールアドレス.Visible = False
                End Select

            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' OK keeps the flag True and moves on to slide 4.
                    Case ("OK")
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        性.Visible = False
                        名.Visible = False
                        メールアドレス.Visible = False
                    Case ("キャンセル"), ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                        ' Cancelling the confirmation undoes completion, so 判定 reports 新しい連絡先の登録
                        ' again until 追加 is clicked once more.
                        m_新しい連絡先の登録 = False
                        性.Visible = False
                        名.Visible = False
                        メールアドレス.Visible = False
                End Select

            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Closing slide 4 returns to the start; the flag and the box text stay as they
                    ' were.
                    Case ("閉じる")
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

        End Select

    End Sub

End Class
End Namespace
