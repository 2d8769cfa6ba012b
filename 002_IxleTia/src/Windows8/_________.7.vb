' Simulates attaching a file and sending it. Slide 0 reaches the file list on slide 2, either
' through 挿入 and then ファイルの添付 on slide 1, or directly through an icon-size area. The file is
' opened from slide 2 or 3, and 送信 on slide 4 moves to slide 5 and sets the flag read by 判定.
Namespace Windows8
Public Class 添付ファイルの送信
    Private m_添付ファイルの送信 As Boolean
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        'Simulation設定===================================================================
        m_Simulation基準ID = "Windows8.添付ファイルの送信"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ' Slides 0 to 5. Slide 5 gets no areas, so it is the end state.
        Me.ステージ.スライドc.Add(6)
        ' Areas are given here by name alone, and the handler below matches them by these same
        ' names.
        Me.ステージ.スライドc(0).エリアc.Add(New String() {"挿入", "アイコン大", "アイコン小"})
        Me.ステージ.スライドc(1).エリアc.Add("ファイルの添付")
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))
        Me.ステージ.スライドc(3).エリアc.Add(New エリア() {New エリア("ファイル", エリア.エリアState.オフ), New エリア("開く", エリア.エリアState.オフ)})
        Me.ステージ.スライドc(4).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        'クリアー=========================================================================
        m_添付ファイルの送信 = False
        '最初のスライド設定===============================================================
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Passes only after 送信 on slide 4; otherwise returns the task name, with a trailing space,
        ' as the error text.
        If m_添付ファイルの送信 = True Then
            Return ""
        Else
            Return "添付ファイルの送信 "
        End If
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "挿入"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case "アイコン大", "アイコン小"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイルの添付"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ' A double click raises MouseDown twice. The first press, with Clicks 1,
                        ' already moves to slide 3, so the second press, with Clicks 2, is handled
                        ' by slide 3's own double-click check.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ' A single click on ファイル here does nothing; the file opens on a double
                        ' click or on 開く.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                        End If
                    Case "開く"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "送信"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                        ' Reached only by passing through slide 4, so the flag implies the whole
                        ' sequence was followed.
                        m_添付ファイルの送信 = True
                End Select
        End Select
    End Sub

End Class
End Namespace
