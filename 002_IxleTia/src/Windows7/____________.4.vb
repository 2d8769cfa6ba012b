' Simulates choosing two names from a contacts list across seven slides, numbered 0 to 6. 初期設定
' builds the slides and their named areas. MouseDown advances by the current slide ID, the name of
' the area hit and the click count. 判定 passes only through the m_連絡先で複数の宛先を指定 flag, which is set
' solely by OK on slide 5 and reset only in 初期設定, so once set it stays set. キャンセル or 閉じる on slides
' 1 to 5 return to slide 0.
Namespace Windows7
Public Class 連絡先で複数の宛先を指定
    '初期設定を登録する
    Private m_連絡先で複数の宛先を指定 As Boolean
    'エリアの定義
    Protected Overrides Sub 初期設定()
        ' ### Simulation基準の分を入力。
        m_Simulation基準ID = "Windows7.連絡先で複数の宛先を指定"
        ' 判定 parses no arguments and ignores Argments, so the flag alone decides the result.
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        ' Slide 6 gets no areas, and MouseDown has no case for it, so after OK the view stays
        ' there.
        Me.ステージ.スライドc.Add(New スライド(6))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("名前1", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("名前1", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("名前2", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("宛先", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("名前2", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("OK", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(5).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        '【注意】Setup 項目の指定(identifelement)がある場合指定する。

        'フラグを設定する
        m_連絡先で複数の宛先を指定 = False
        '初期スライドを設定（を表示）します。
        Me.ステージ.スライドc.SetCurrentスライド(0) 'ノーマル
    End Sub
    'Setup項目がある場合は下記を実装する。
    Public Overrides Sub Setup(Argments As String)
    End Sub
    '判定するためのincludファイルを実装する
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_連絡先で複数の宛先を指定 = True Then
            Return ""
        End If
        Return "連絡先で複数の宛先を指定"
    End Function
    '以下にスライドの切り替え等を実装する.
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "宛先" : Me.ステージ.スライドc.SetCurrentスライド(1) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' In Windows Forms a double click raises MouseDown twice, first with Clicks =
                    ' 1 and then with Clicks = 2. The first press therefore takes the Else path to
                    ' slide 2, and the second press is handled by the 名前1 branch of slide 2.
                    Case "名前1"
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(3) : Me.ステージ.Show() '手動切り替え
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(2) : Me.ステージ.Show() '手動切り替え
                        End If
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Clicking 宛先 after selecting 名前1 is a second route to slide 3.
                    Case "宛先" : Me.ステージ.スライドc.SetCurrentスライド(3) : Me.ステージ.Show() '手動切り替え
                    ' This branch receives the second press of a double click begun on slide 1 and
                    ' moves to slide 3. A single click here does nothing.
                    Case "名前1"
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(3) : Me.ステージ.Show()  '手動切り替え
                        End If
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' This follows the same two-press pattern as 名前1. The first press moves to
                    ' slide 4, and a double click finishes through the 名前2 branch of slide 4 to
                    ' slide 5.
                    Case "名前2"
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(5) : Me.ステージ.Show()
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(4) : Me.ステージ.Show()
                        End If
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show()
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Clicking 宛先 after selecting 名前2 is the second route to slide 5.
                    Case "宛先" : Me.ステージ.スライドc.SetCurrentスライド(5) : Me.ステージ.Show()
                    Case "名前2"
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(5) : Me.ステージ.Show()
                        End If
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                End Select
            Case 5
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' This is the only place the flag becomes True. キャンセル and 閉じる on slide 5 leave
                    ' it unchanged.
                    Case "OK" : Me.ステージ.スライドc.SetCurrentスライド(6) : Me.ステージ.Show() : m_連絡先で複数の宛先を指定 = True
                    Case "キャンセル" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                    Case "閉じる" : Me.ステージ.スライドc.SetCurrentスライド(0) : Me.ステージ.Show() '手動切り替え
                End Select
        End Select
    End Sub
End Class
End Namespace
