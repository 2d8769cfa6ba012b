' Simulates the Windows Live Mail account setup dialog as a series of slide images on a stage,
' with six text boxes and a check box laid over the places where the dialog has its input fields.
' 初期設定 builds five slides and the clickable areas on the first four. Setup places and scales the
' inputs, and the mouse handler moves between slides, showing only the inputs that belong to the
' current one. 判定 then compares what was typed against expected patterns and names each field that
' differs. Slide changes only toggle visibility and never clear any text, so 判定 sees whatever was
' last typed, even after cancelling back to slide 0.
Imports Microsoft.WindowsAzure
Imports Microsoft.WindowsAzure.StorageClient

Namespace Windows7
Public Class WindowsLiveメールの初期設定
    Inherits IxleTia.Simulation基準

    ''' <summary>
    ''' Parity of the mouse-down events seen so far: the handler acts on odd-numbered events and
    ''' returns early on each even-numbered one.
    ''' </summary>
    Dim counter As Integer = 0

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows7.WindowsLiveメールの初期設定"
        ' Seven positional values, read by 判定 as Arg(0) to Arg(6): six text patterns followed by
        ' the expected check box state.
        m_ArgmentsPattern判定 = "表示名 As String,メールアドレス As String,受信メール As String,送信メール As String,ユーザー名 As String,パスワード As String, 認証が必要 As Boolean"
        ' Six groups of four values (width, height, x, y), one group per text box, in the order
        ' Setup assigns them; the check box takes nothing from this list.
        m_ArgmentsPatternSetup = "Optional W As Integer=292,Optional H As Integer=12,Optional X As Integer=413,Optional Y As Integer=314,Optional W As Integer=292,Optional H As Integer=12,Optional X As Integer=413,Optional Y As Integer=179,Optional W As Integer=258,Optional H As Integer=12,Optional X As Integer=403,Optional Y As Integer=221,Optional W As Integer=258,Optional H As Integer=12,Optional X As Integer=403,Optional Y As Integer=355,Optional W As Integer=309,Optional H As Integer=12,Optional X As Integer=302,Optional Y As Integer=310,Optional W As Integer=292,Optional H As Integer=12,Optional X As Integer=413,Optional Y As Integer=226"

        ' Slide IDs 0 to 4 are the values the mouse handler switches on; slide 4 is the finished
        ' screen and gets no areas.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))


        ' Area names must match the Case strings in the mouse handler exactly, or a click on that
        ' area has no effect.
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("アカウント作成", エリア.エリアState.オフ))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("次へ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.ステージ.スライドc(2).エリアc.Add(New エリア("次へ", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        Me.ステージ.スライドc(3).エリアc.Add(New エリア("完了", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))


        ' Starting on slide 0 matches the handler's first branch, where only アカウント作成 does
        ' anything.
        Me.ステージ.スライドc.SetCurrentスライド(0)


    End Sub

    Public Overrides Sub Setup(Argments As String)

        ' Arg holds 24 values, and indices 4k to 4k+3 belong to the k-th text box; with the
        ' defaults, 表示名 gets size 292x12 at (413, 314).
        Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)

        表示名.Size = New Size(Arg(0), Arg(1))
        表示名.Location = New Point(Arg(2), Arg(3))
        メールアドレス.Size = New Size(Arg(4), Arg(5))
        メールアドレス.Location = New Point(Arg(6), Arg(7))
        受信メール.Size = New Size(Arg(8), Arg(9))
        受信メール.Location = New Point(Arg(10), Arg(11))
        送信メール.Size = New Size(Arg(12), Arg(13))
        送信メール.Location = New Point(Arg(14), Arg(15))
        ユーザー名.Size = New Size(Arg(16), Arg(17))
        ユーザー名.Location = New Point(Arg(18), Arg(19))
        パスワード.Size = New Size(Arg(20), Arg(21))
        パスワード.Location = New Point(Arg(22), Arg(23))

     
        ' Scaling runs after the raw values are assigned, so the Setup values are given in
        ' unscaled dialog coordinates.
        App倍率変換(表示名.Location, 表示名.Size)
        App倍率変換(メールアドレス.Location, メールアドレス.Size)
        App倍率変換(受信メール.Location, 受信メール.Size)
        App倍率変換(送信メール.Location, 送信メール.Size)
        App倍率変換(ユーザー名.Location, ユーザー名.Size)
        App倍率変換(パスワード.Location, パスワード.Size)
        ' The check box keeps the location it already has, and only that location is scaled; its
        ' size is left as it is.
        App倍率変換(ck認証が必要.Location)

    End Sub

    ''' <summary>
    ''' Returns an empty string when every field matches; otherwise it returns the labels of the
    ''' mismatching fields, one per line, in a fixed order.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String

        Dim Arg As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        Dim _表示名 As String = Arg(0)
        Dim _メールアドレス As String = Arg(1)
        Dim _受信メール As String = Arg(2)
        Dim _送信メール As String = Arg(3)
        Dim _ユーザー名 As String = Arg(4)
        Dim _パスワード As String = Arg(5)
        Dim _認証が必要 As Boolean = Arg(6)
        Dim 判定結果 As String = ""

        ' Text fields are compared with VB Like, so expected values are patterns: "*" accepts any
        ' text, and a value without wildcards must match exactly.
        If Not (表示名.Text Like _表示名) Then
            判定結果 = 判定結果 + "表示名"
        End If
        If Not (メールアドレス.Text Like _メールアドレス) Then
            ' A line break is added only between labels, so a wrong 表示名 and a wrong パスワード give
            ' "表示名", a line break, then "パスワード", with nothing at either end.
            If 判定結果 <> "" Then 判定結果 = 判定結果 + vbNewLine
            判定結果 = 判定結果 + "電子メールアドレス"
        End If
        If Not (受信メール.Text Like _受信メール) Then
            If 判定結果 <> "" Then 判定結果 = 判定結果 + vbNewLine
            判定結果 = 判定結果 + "受信サーバー"
        End If
        If Not (送信メール.Text Like _送信メール) Then
            If 判定結果 <> "" Then 判定結果 = 判定結果 + vbNewLine
            判定結果 = 判定結果 + "送信サーバー"
        End If
        If Not (ユーザー名.Text Like _ユーザー名) Then
            If 判定結果 <> "" Then 判定結果 = 判定結果 + vbNewLine
            判定結果 = 判定結果 + "ログインID"
        End If
        If Not (パスワード.Text Like _パスワード) Then
            If 判定結果 <> "" Then 判定結果 = 判定結果 + vbNewLine
            判定結果 = 判定結果 + "パスワード"
        End If
        ' The check box is compared by plain equality, not by pattern.
        If Not (ck認証が必要.Checked = _認証が必要) Then
            If 判定結果 <> "" Then 判定結果 = 判定結果 + vbNewLine
            判定結果 = 判定結果 + "認証が必要"
        End If
        Return 判定結果

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs first, even for the events that the counter then skips.
        MyBase.MainPictureBox_MouseDown(sender, e)

        ' First event sets counter to 1 and is handled; the second brings it to 2, resets it to 0
        ' and returns; the third is handled again.
        counter += 1 'クリックイベント2度読み防止
        If counter = 2 Then counter = 0 : Exit Sub

        ' Each slide ID has its own Select on the name of the area under the click, so a name that
        ' appears on several slides, such as 次へ, acts differently on each one.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "アカウント作成"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        ' Slide 1 shows the name, address and password inputs.
                        Me.表示名.Visible = True
                        Me.メールアドレス.Visible = True
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = True
                        Me.ck認証が必要.Visible = False
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()

                        ' Prefills the login ID with the part of the address before "@": if "@" is
                        ' the 5th character, InStr returns 5 and Mid keeps the first 4 characters.
                        ' Without "@", InStr returns 0 and the length -1 makes Mid throw; the Try
                        ' swallows this and ユーザー名 keeps its previous text. An "@" in the first
                        ' position gives an empty ID.
                        If Me.メールアドレス.Text <> "" Then
                            Try
                                ユーザー名.Text = Mid(Me.メールアドレス.Text, 1, InStr(Me.メールアドレス.Text, "@") - 1)
                            Catch ex As Exception

                            End Try
                        End If

                        ' Slide 2 swaps in the server names, the login ID and the authentication
                        ' box.
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = True
                        Me.送信メール.Visible = True
                        Me.ユーザー名.Visible = True
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = True

                    ' キャンセル and 閉じる both return to slide 0 and hide every input, leaving their
                    ' text in place.
                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False

                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "次へ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()

                        ' Slide 3 shows no inputs.
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False

                    Case "キャンセル"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False

                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' 完了 leads to slide 4, which has no Case in this handler, so later clicks only
                    ' reach the base handler.
                    Case "完了"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()

                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False

                    Case "キャンセル"
                        ' Hiding the inputs before switching slides differs from the other
                        ' branches but ends in the same state.
                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()

                        Me.表示名.Visible = False
                        Me.メールアドレス.Visible = False
                        Me.受信メール.Visible = False
                        Me.送信メール.Visible = False
                        Me.ユーザー名.Visible = False
                        Me.パスワード.Visible = False
                        Me.ck認証が必要.Visible = False
                End Select
        End Select
    End Sub
End Class
End Namespace
