' Runs a four-slide click-through in which each slide has one named hot area. A mouse-down on the
' current slide's area moves to the next slide and redraws the stage. Clicking シャットダウン on slide 2
' shows the final slide and sets the completion flag. 判定 reads that flag.
Namespace Windows11
Public Class Windows11の終了
    Inherits Simulation基準

    ''' <summary>
    ''' Completion flag. It is set only by the シャットダウン click, and 判定 reads it.
    ''' </summary>
    Private m_Windows11の終了 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.Windows11の終了"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(4)

        ステージ.スライドc(0).エリアc.Add("スタートボタン")
        ステージ.スライドc(1).エリアc.Add("電源")
        ステージ.スライドc(2).エリアc.Add("シャットダウン")

        m_Windows11の終了 = False

        '初期スライド設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Return
    End Sub
    ''' <summary>
    ''' Returns an empty string once the task is done; otherwise it returns the task name as the
    ''' outstanding item. The argument is not read.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_Windows11の終了 = True Then
            Return ""
        Else
            Return "Windows11の終了"
        End If
    End Function
    ''' <summary>
    ''' The base handler runs first on every click. A click outside the expected area leaves the
    ''' slide unchanged.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "スタートボタン"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "電源"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                End Select
            Case 2
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case area.Name
                    Case "シャットダウン"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ' Slide 3 has no case in the Select, so further clicks after completion
                        ' change nothing.
                        m_Windows11の終了 = True
                End Select
        End Select


    End Sub
End Class
End Namespace
