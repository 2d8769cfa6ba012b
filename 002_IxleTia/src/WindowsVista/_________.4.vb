' Has the user go up one level from a folder window, using two slides. A press on the area named
' "上のフォルダ" on slide 0 shows slide 1 and sets the private flag m_上のフォルダに戻る. 判定 reports the task as
' done only when that flag is True, and Setup does nothing.
Namespace WindowsVista
Partial Public Class 上のフォルダに戻る

    ''' <summary>
    ''' Only slide 0 gets an area; slide 1 is the end state. The flag is reset so each run starts
    ''' unfinished.
    ''' </summary>
    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.上のフォルダに戻る"
        MyBase.m_ArgmentsPattern判定 = ""
        MyBase.m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))



        '------------------------------------------------------------------------------
        'フォルダウィンドウ
        '------------------------------------------------------------------------------

        ステージ.スライドc(0).エリアc.Add( _
            New エリア("上のフォルダ", エリア.エリアState.オフ))

        '------------------------------------------------------------------------------
        '何もしない
        '------------------------------------------------------------------------------

        m_上のフォルダに戻る = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Private m_上のフォルダに戻る As Boolean
    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String


        ' An empty string means done; otherwise the task name is returned.
        If m_上のフォルダに戻る = True Then
            Return ""
        Else
            Return "上のフォルダに戻る"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, _
            ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' A single press is enough here, unlike the double-clicks in the file and folder tasks.
        ' Presses on slide 1 match no case and are ignored.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim ID As String = _
                    ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                '上のフォルダがクリックされたら
                If ID = "上のフォルダ" Then

                    ステージ.スライドc.SetCurrentスライド(1)
                    ステージ.Show()

                    m_上のフォルダに戻る = True

                End If

        End Select

    End Sub

End Class
End Namespace
