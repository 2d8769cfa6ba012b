' Simulates registering a signature across five slides: ツール on slide 0 and オプション on slide 1 lead
' to slide 2, 署名 opens slide 3, and 作成 opens slide 4 and shows the 署名 element. 初期設定 builds the
' slides and their named areas. MouseDown switches slides by the current slide ID and the name of
' the area hit. 判定 grades the result from the m_署名の登録 flag and the text in 署名.
Namespace Windows7
Public Class 署名の登録

    '初期設定を登録する
    Private m_署名の登録 As Boolean
    'エリアの定義
    Protected Overrides Sub 初期設定()
        ' ### Simulation基準の分を入力。
        m_Simulation基準ID = "Windows7.署名の登録"
        m_ArgmentsPattern判定 = "署名 As String"
        m_ArgmentsPatternSetup = ""
        ' Slide indexes 0 to 4 must match the スライドID cases in MouseDown. Areas are looked up per
        ' slide, so OK, キャンセル and 閉じる on slides 2, 3 and 4 each act differently.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("ツール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("オプション", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("署名", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("作成", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        'Setup 項目の指定(identifelement)がある場合指定する。
        m_署名の登録 = False
        '初期スライドを設定（を表示）します。
        Me.ステージ.スライドc.SetCurrentスライド(0) 'ノーマル
    End Sub

    'Setup項目がある場合は下記を実装する。
    Public Overrides Sub Setup(Argments As String)
        '座標等一括変換は少なくとも実装する。
        App倍率変換(署名.Location, 署名.Size)
    End Sub
    '判定するためのincludファイルを実装する
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Arg(0) is used as a Like pattern, so *, ?, # and [ ] in the expected signature act as
        ' wildcards rather than literal text.
        Dim Arg = GetArgments(Argments, m_ArgmentsPattern判定)
        Dim ret As String = ""
        ' Both checks always run, so the result has zero, one or two lines. For example, with the
        ' flag False and 署名.Text "abc" against the pattern "x*", the result is "署名の登録" & vbCrLf &
        ' "署名テキスト". An empty string means pass.
        If m_署名の登録 = False Then ret = "署名の登録"
        '複数の判定をかける場合は下記のように実装する。
        If Not (署名.Text Like Arg(0)) Then
            If ret <> "" Then ret &= vbCrLf
            ret &= "署名テキスト"
        End If
        Return ret
    End Function
    '以下にスライドの切り替え等を実装する.
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ツール" : Me.ステージ.スライドc.SetCurrentスライド(1) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "オプション" : Me.ステージ.スライドc.SetCurrentスライド(2) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "署名" : Me.ステージ.スライドc.SetCurrentスライド(3) : Me.ステージ.Show() '手動切り替え
                    Case "OK" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' 作成 is the only step that shows 署名. Every exit from slide 4 hides it again.
                    Case "作成" : Me.ステージ.スライドc.SetCurrentスライド(4) : Me.ステージ.Show() : 署名.Visible = True
                    Case "OK" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' This is the only place the flag becomes True, and only 初期設定 clears it. A
                    ' later キャンセル or 閉じる leaves an earlier registration counted.
                    Case "OK" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() : m_署名の登録 = True : 署名.Visible = False
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() : 署名.Visible = False
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() : 署名.Visible = False
                End Select
        End Select
    End Sub
End Class
End Namespace
