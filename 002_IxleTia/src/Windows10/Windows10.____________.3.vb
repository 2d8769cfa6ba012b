' Runs a three-click chain on MainPictureBox inside a scrolling panel and records whether it
' finished: お気に入り, リーディングリスト, then 追加. The constructor moves the picture box into MainPanel. 初期設定
' builds the slides and areas and selects slide 0. The MouseDown handler advances one slide per
' matching click and calls Show. 判定 returns the class name until the last step sets the flag, and
' an empty string after that.
Option Explicit On
Option Strict On

Namespace Windows10
Public Class リーディングリストに追加

    Dim m_リーディングリストに追加 As Boolean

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
        m_Simulation基準ID = "Windows10.リーディングリストに追加"

        'ArgmentsPattern判定とArgmentsPatternSetupを設定すること。
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージコレクションを設定すること
        Me.ステージ.スライドc.Add(4)
        Me.ステージ.スライドc(0).エリアc.Add("お気に入り")
        Me.ステージ.スライドc(1).エリアc.Add("リーディングリスト")
        Me.ステージ.スライドc(2).エリアc.Add("追加")

        m_リーディングリストに追加 = False

        'スライド状態を設定すること!'
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Overrides Sub Setup(ByVal Argments As String)
    End Sub

    Overrides Function 判定(ByVal Argments As String) As String
        If m_リーディングリストに追加 Then
            Return ""
        Else
            Return "リーディングリストに追加"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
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
                    Case "追加"
                        With Me.ステージ
                            .スライドc.SetCurrentスライド(3)
                            .Show()
                            ' Set only here, on the move to slide 3. Slide 3 has no area and no
                            ' case, so later clicks leave the slide and the flag unchanged, and 判定
                            ' keeps returning an empty string.
                            m_リーディングリストに追加 = True
                        End With
                    Case Else
                End Select

            Case Else
        End Select
    End Sub

End Class
End Namespace
