' Steps a user through a fixed sequence of screenshots by mouse clicks and reports whether the
' sequence was finished. 初期設定 builds the slides and their named click areas, then starts on slide
' 0. MainPictureBox_MouseDown advances one slide each time the named area of the current slide is
' hit, in the order Webノート, コメント, コメント対象, 保存, リーディングリスト, 追加, 終了. The text box shown on slide 3
' must read 注目 before 保存 moves on. Only the 終了 click on slide 6 sets the completion flag that 判定
' reads.
Imports IxleTia.Common
Namespace Windows10
Public Class Webノート
    Inherits Simulation基準

    ''' <summary>
    ''' Completion flag: False until the 終了 area on slide 6 is clicked, and only 初期設定 sets it back
    ''' to False.
    ''' </summary>
    Private m_Webノート As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.Webノート"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(8)
        ステージ.スライドc(0).エリアc.Add("Webノート")
        ステージ.スライドc(1).エリアc.Add("コメント")
        ステージ.スライドc(2).エリアc.Add("コメント対象")
        ステージ.スライドc(3).エリアc.Add("保存")
        ステージ.スライドc(4).エリアc.Add("リーディングリスト")
        ステージ.スライドc(5).エリアc.Add("追加")
        ステージ.スライドc(6).エリアc.Add("終了")

        m_Webノート = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub


    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Returns the label of the unfinished step, or an empty string once the sequence is done.
        If m_Webノート = False Then
            Return "Webノート"
        End If
        Return ""
    End Function


    Dim flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' The flag flips on every call, and the body runs only when the flag was False, so every
        ' second call returns right after the base handler; the first call is processed.
        If flag = True Then flag = False : Exit Sub Else flag = True

        Dim スライドID As Integer
        スライドID = ステージ.スライドc.Currentスライド.スライドID
        Select Case スライドID
            Case 0
                Dim areaName As String
                ' A click outside the expected area falls through Case Else and leaves the slide
                ' unchanged; every case below follows this pattern.
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "Webノート"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "コメント"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "コメント対象"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        ' Shows and focuses the text box so the comment can be typed on slide 3
                        ' before 保存 is clicked.
                        Me.txtアプリ名.Visible = True
                        Me.txtアプリ名.Focus()
                    Case Else
                End Select
            Case 3
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "保存"
                        ' Only the exact text 注目 passes; any other text, including an empty box,
                        ' keeps slide 3 and the box in place so the user can try again.
                        If txtアプリ名.Text = "注目" Then
                            ステージ.スライドc.SetCurrentスライド(4)
                            ステージ.Show()
                            Me.txtアプリ名.Visible = False
                        Else
                        End If
                    Case Else
                End Select
            Case 4
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "リーディングリスト"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                    Case Else
                End Select
            Case 5
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "追加"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                    Case Else
                End Select
            Case 6
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "終了"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()
                        ' This is the only place the completion flag becomes True.
                        m_Webノート = True
                    Case Else
                End Select
        End Select
    End Sub
End Class
End Namespace
