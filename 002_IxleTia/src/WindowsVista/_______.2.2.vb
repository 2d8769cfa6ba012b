' Walks the user through opening a file with the mouse across four slides: the desktop, the Start
' window, the Documents window, and a final slide once the file is open. Each mouse press is
' matched against the named areas of the current slide, and a matching press advances to the next
' slide. The private flag m_ファイルを開く starts False in 初期設定 and becomes True only after the file area
' is double-clicked. 判定 reads that flag, and Setup takes no action.
Namespace WindowsVista
Partial Public Class ファイルを開く

    ''' <summary>
    ''' Builds slides 0 to 3 and gives one area to each of the first three, so slide 3 only shows
    ''' the result. It resets the flag and starts on slide 0, so a new run always begins at the
    ''' desktop.
    ''' </summary>
    Protected Overrides Sub 初期設定()

        ' Neither Setup nor 判定 reads its arguments, so no argument pattern is given.
        m_Simulation基準ID = "WindowsVista.ファイルを開く"
        MyBase.m_ArgmentsPattern判定 = ""
        MyBase.m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))


        '------------------------------------------------------------------------------
        'win7デスクトップ
        '------------------------------------------------------------------------------
        'スタートを選択
        ステージ.スライドc(0).エリアc.Add( _
            New エリア("スタート", エリア.エリアState.オフ))


        '------------------------------------------------------------------------------
        'スタートウィンドウ
        '------------------------------------------------------------------------------
        'ドキュメントを選択
        ステージ.スライドc(1).エリアc.Add( _
            New エリア("ドキュメント", エリア.エリアState.オフ))

        '------------------------------------------------------------------------------
        'ドキュメントウィンドウ
        '------------------------------------------------------------------------------
        'ファイル名の上で、ダブルクリック
        ステージ.スライドc(2).エリアc.Add( _
            New エリア("ファイル", エリア.エリアState.オフ))

        '------------------------------------------------------------------------------
        '何もしない
        'フォルダウィンドウを閉じる
        '------------------------------------------------------------------------------

        m_ファイルを開く = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    ''' <summary>
    ''' Records whether the walkthrough is finished; only the double-click branch in the mouse
    ''' handler sets it.
    ''' </summary>
    Private m_ファイルを開く As Boolean
    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    ''' <summary>
    ''' Returns an empty string once the file has been opened, and the task name "ファイルを開く" while it
    ''' is still pending.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String


        If m_ファイルを開く = True Then
            Return ""
        Else
            Return "ファイルを開く"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, _
                ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handler runs before the slide logic below.
        MyBase.MainPictureBox_MouseDown(sender, e)


        ' A press outside the expected area leaves the slide unchanged. No case covers slide 3, so
        ' presses there are ignored.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim ID As String = _
                    ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                'スタートボタンがクリックされたら
                If ID = "スタート" Then

                    ステージ.スライドc.SetCurrentスライド(1)
                    ステージ.Show()
                End If
            Case 1
                Dim ID As String = _
                    ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                'ドキュメントフォルダがクリックされたら
                If ID = "ドキュメント" Then

                    ステージ.スライドc.SetCurrentスライド(2)
                    ステージ.Show()
                End If
            Case 2
                Dim ID As String = _
                    ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                'ファイルがダブルクリックされたら
                If ID = "ファイル" Then

                    ' Only a double-click opens the file. The first press reports Clicks = 1 and
                    ' does nothing; a second press within the double-click time reports 2 and
                    ' advances.
                    If e.Clicks = 2 Then

                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()

                        ' The flag is set after slide 3 is shown, so 判定 passes only once the final
                        ' slide has been reached.
                        m_ファイルを開く = True
                    End If
                End If
        End Select

    End Sub

End Class
End Namespace
