' Runs a click chain on MainPictureBox inside a scrolling panel, and some steps also check the
' mouse button. Any button works on ハブ and the first リーディングリスト, the second リーディングリスト needs a right
' click, and 削除 and then エリア外 need left clicks. The constructor moves the picture box into
' MainPanel. 初期設定 builds the slides and areas and selects slide 0. The MouseDown handler advances
' one slide per accepted click and calls Show. 判定 returns the class name until the 削除 click sets
' the flag, and an empty string after that.
Option Explicit On
Option Strict On

Namespace Windows10
Public Class リーディングリストを削除

    Dim m_リーディングリストを削除 As Boolean

    Public Sub New()
        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Controls.RemoveByKey("MainPictureBox")
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        MainPanel = New System.Windows.Forms.Panel
        MainPanel.AutoScroll = True
        MainPanel.Location = New System.Drawing.Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New System.Drawing.Size(1024, 615)
        MainPanel.Controls.Add(MainPictureBox)
        Me.Controls.Add(MainPanel)
    End Sub

    Protected Overrides Sub 初期設定()
        'ScodeとIDを設定すること。
        m_Simulation基準ID = "Windows10.リーディングリストを削除"

        'ArgmentsPattern判定とArgmentsPatternSetupを設定すること。
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージコレクションを設定すること
        Me.ステージ.スライドc.Add(6)
        Me.ステージ.スライドc(0).エリアc.Add("ハブ")
        Me.ステージ.スライドc(1).エリアc.Add("リーディングリスト")
        Me.ステージ.スライドc(2).エリアc.Add("リーディングリスト")
        Me.ステージ.スライドc(3).エリアc.Add("削除")
        ' Slide 4 gets two areas at once. 対象外 is marked with エリア判定対象外 and is listed in the
        ' エリア判定対象外エリア of エリア外, while Case 4 matches only the name エリア外.
        Me.ステージ.スライドc(4).エリアc.Add(New String() {"エリア外", "対象外"})
        Me.ステージ.スライドc(4).エリアc.FindByName("対象外").エリア判定対象外 = True
        Me.ステージ.スライドc(4).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {Me.ステージ.スライドc(4).エリアc.FindByName("対象外")}

        m_リーディングリストを削除 = False

        'スライド状態を設定すること!'
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Overrides Function 判定(ByVal Argments As String) As String
        If m_リーディングリストを削除 Then
            Return ""
        Else
            Return "リーディングリストを削除"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ハブ"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(1)
                            .Show()
                        End With
                    Case Else
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リーディングリスト"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(2)
                            .Show()
                        End With
                    Case Else
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "リーディングリスト"
                        ' Slides 0 and 1 accept any button, but this step needs the right button.
                        ' A left click on the same area leaves the slide at 2.
                        If e.Button = MouseButtons.Right Then
                            With Me.ステージ
                                .スライドc.SetCurrentスライド(3)
                                .Show()
                            End With
                        End If
                    Case Else
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "削除"
                        If e.Button = MouseButtons.Left Then
                            With Me.ステージ
                                .スライドc.SetCurrentスライド(4)
                                .Show()
                                ' The flag is set here, one step before the last slide. 判定
                                ' therefore already returns an empty string while slide 4 is
                                ' shown, whether or not the エリア外 click follows.
                                m_リーディングリストを削除 = True
                            End With
                        End If
                    Case Else
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "エリア外"
                        If e.Button = MouseButtons.Left Then
                            With Me.ステージ
                                ' Slide 5 has no areas and no case in the handler, so it ends the
                                ' chain, and clicks after this change nothing.
                                .スライドc.SetCurrentスライド(5)
                                .Show()
                            End With
                        End If
                    Case Else
                End Select

            Case Else
        End Select
    End Sub

End Class
End Namespace
