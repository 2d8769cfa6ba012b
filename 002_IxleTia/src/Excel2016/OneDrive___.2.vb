' Walks the learner through four clicks in order (file, OneDrive, folder, then a file) and marks
' the task done once the last one lands. 初期設定 builds the slides and their named click areas, and
' starts on slide 0. MainPictureBox_MouseDown moves the stage forward one slide for each matching
' click. 判定 keeps reporting the task by name until that final click sets the flag. Setup takes no
' arguments.
Namespace Excel2016
Public Class OneDriveを開く
    Inherits Simulation基準


    ''' <summary>
    ''' Set only by the file click on slide 3. 判定 reads it, and 初期設定 clears it.
    ''' </summary>
    Private m_OneDriveを開く As Boolean


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Excel2016.OneDriveを開く"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = ""

        ' Slides 0 to 3 each get the one area whose click advances them. Slide 4 gets none, so it
        ' is the final screen and clicks there change nothing.
        Me.ステージ.スライドc.Add(5)
        Me.ステージ.スライドc(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc(1).エリアc.Add("OneDrive")
        Me.ステージ.スライドc(2).エリアc.Add("フォルダ")
        Me.ステージ.スライドc(3).エリアc.Add("ファイル")

        m_OneDriveを開く = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(Argments As String)

    End Sub
    Public Overrides Function 判定(Argments As String) As String

        ' An empty string means nothing is left to do; otherwise the task name is returned as the
        ' unmet item.
        If m_OneDriveを開く = True Then
            Return ""
        Else
            Return "OneDriveを開く"
        End If

    End Function
    ''' <summary>
    ''' Toggles between 0 and 1, so the slide logic runs only on the first of each pair of calls.
    ''' The second call resets the counter and returns without calling the base handler.
    ''' </summary>
    Private m_MouseDownCounter As Object = 0
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        If m_MouseDownCounter = 0 Then
            m_MouseDownCounter += 1
        Else
            m_MouseDownCounter = 0
            Exit Sub
        End If
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select

            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "OneDrive"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "フォルダ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        m_OneDriveを開く = True
                    Case Else
                End Select

            Case Else

                Exit Sub
        End Select
    End Sub
End Class
End Namespace
