' Runs a four-click chain on MainPictureBox, shown inside a scrolling panel, and records whether
' it finished: ツール, 設定, クリアするデータの選択, then クリア. The constructor moves the picture box into
' MainPanel. 初期設定 builds the slides and areas and selects slide 0. The MouseDown handler advances
' one slide per matching click and calls Show. 判定 returns the class name until the fourth step
' sets the completion flag, and an empty string after that.
Option Explicit On
Option Strict On

Namespace Windows10
Public Class 閲覧データのクリア

    Dim m_閲覧データのクリア As Boolean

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
        m_Simulation基準ID = "Windows10.閲覧データのクリア"

        'ArgmentsPattern判定とArgmentsPatternSetupを設定すること。
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージコレクションを設定すること
        Me.ステージ.スライドc.Add(5)
        Me.ステージ.スライドc(0).エリアc.Add("ツール")
        Me.ステージ.スライドc(1).エリアc.Add("設定")
        Me.ステージ.スライドc(2).エリアc.Add("クリアするデータの選択")
        Me.ステージ.スライドc(3).エリアc.Add("クリア")

        m_閲覧データのクリア = False

        'スライド状態を設定すること!'
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Overrides Function 判定(ByVal Argments As String) As String
        If m_閲覧データのクリア Then
            Return ""
        Else
            Return "閲覧データのクリア"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ツール"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(1)
                            .Show()
                        End With
                    Case Else
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "設定"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(2)
                            .Show()
                        End With
                    Case Else
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "クリアするデータの選択"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(3)
                            .Show()
                        End With
                    Case Else
                End Select

            ' Reaching slide 4 sets the flag, after which 判定 returns an empty string. No case
            ' handles ID 4, so further clicks do nothing.
            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "クリア"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(4)
                            .Show()
                            m_閲覧データのクリア = True
                        End With
                    Case Else
                End Select

            Case Else
        End Select
    End Sub

End Class
End Namespace
