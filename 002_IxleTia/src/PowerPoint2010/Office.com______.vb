' Simulates the PowerPoint 2010 steps for opening an Office.com template as seven slides, where
' clicking named areas of the picture box moves between slides. 初期設定 builds the slides and their
' areas and clears the completion flag. MainPictureBox_MouseDown then walks from ファイル through 新規作成
' and the template pages. Reaching slide 6 by a download or a double click sets the flag that 判定
' reports.
Imports System

Namespace PowerPoint2010
Public Class Officecomテンプレート

    ''' <summary>
    ''' Set only when slide 6 is reached: by a double click on テンプレート in slide 4, or by ダウンロード or a
    ''' double click on ダブルクリック in slide 5. Only 初期設定 clears it.
    ''' </summary>
    Private m_Officecomテンプレート As Boolean

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2010.Officecomテンプレート"
        m_ArgmentsPattern判定 = ""
        ' Both patterns are empty because neither Setup nor 判定 reads its arguments.
        m_ArgmentsPatternSetup = ""

        ' Slides are added in ID order, so Item(n) below addresses the slide with スライドID n. Areas
        ' can only be attached once the slides exist.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        ' Slide 6 gets no areas, and the click handler has no case for it, so once it is shown the
        ' flow ends there.
        Me.ステージ.スライドc.Add(New スライド(6))

        Me.ステージ.スライドc.Item(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc.Item(1).エリアc.Add("ホーム", "新規作成")
        Me.ステージ.スライドc.Item(2).エリアc.Add("ホーム", "テンプレート", "ダウンロードページへ")
        Me.ステージ.スライドc.Item(3).エリアc.Add("ホーム", "テンプレートホーム", "テンプレート戻る", "ダウンロードページへ")
        Me.ステージ.スライドc.Item(4).エリアc.Add("ホーム", "テンプレートホーム", "テンプレート戻る", "テンプレート")
        Me.ステージ.スライドc.Item(5).エリアc.Add("ホーム", "テンプレートホーム", "テンプレート戻る", "ダウンロード", "ダブルクリック")
        Me.m_Officecomテンプレート = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' The argument is ignored. The result is empty once the flag is set, and otherwise it is the
    ''' name of the step still undone.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If (Me.m_Officecomテンプレート) Then
            Return ""
        Else
            Return "Office.comテンプレート"
        End If
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The base handler runs before the slide change, so it sees the slide the click was made
        ' on.
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Each case hit-tests the click against the current slide's areas and switches on the
        ' area's Name. A click that matches no case leaves the slide unchanged.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                End Select
            Case 1
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "新規作成"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                End Select
            Case 2
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "テンプレート"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "ダウンロードページへ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
            Case 3
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    ' In slide 3, テンプレートホーム and テンプレート戻る both lead back to slide 2.
                    Case "テンプレートホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "テンプレート戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "ダウンロードページへ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                End Select
            Case 4
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "テンプレートホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "テンプレート戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case "テンプレート"
                        ' A double click first arrives as a press with Clicks = 1, which takes the
                        ' Else branch to slide 5. Its second press, with Clicks = 2, is therefore
                        ' hit-tested against slide 5's areas.
                        If (e.Clicks = 2) Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            Me.m_Officecomテンプレート = True
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        End If
                End Select
            Case 5
                Select Case (Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name)
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "テンプレートホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case "テンプレート戻る"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    ' ダウンロード completes the task on a single click, while ダブルクリック below needs
                    ' Clicks = 2 and ignores a single press.
                    Case "ダウンロード"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        Me.m_Officecomテンプレート = True
                    Case "ダブルクリック"
                        If (e.Clicks = 2) Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            Me.m_Officecomテンプレート = True
                        End If
                End Select
        End Select
    End Sub
End Class
End Namespace
