' Models a one-click exercise. 初期設定 registers a single "ハブ" area on slide 0, and a mouse-down on
' that area switches the stage to slide 1 and sets m_ハブを開く. 判定 reads that flag and returns "ハブを開く"
' as the step still pending, or "" once it is done. The constructor moves the picture box into a
' scrolling panel so that larger slide images stay reachable.
Imports System.Windows.Forms
Imports System.Drawing

Namespace Windows10
Public Class ハブを開く

    ''' <summary>
    ''' Cleared by 初期設定 and set only by the mouse-down handler on slide 0.
    ''' </summary>
    Private m_ハブを開く As Boolean

    Friend WithEvents MainPanel As System.Windows.Forms.Panel

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' コードが画面外に出てしまうにでデザイナーで調整する
        Me.Controls.RemoveByKey("MainPictureBox")

        'ピクチャボックスオートサイズ
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

        ' The picture box now sizes itself to its image, so it is placed in a 1024x615 panel at
        ' the origin, which scrolls when the image is larger.
        MainPanel = New System.Windows.Forms.Panel

        MainPanel.AutoScroll = True
        MainPanel.Location = New System.Drawing.Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New System.Drawing.Size(1024, 615)

        MainPanel.Controls.Add(MainPictureBox)

        Me.Controls.Add(MainPanel)


        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows10.ハブを開く"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        With Me.ステージ

            ' Add gets 2, one more than the highest slide index (1) the handler moves to.
            .スライドc.Add(2)

            .スライドc(0).エリアc.Add("ハブ")

        End With

        m_ハブを開く = False

        '最初のスライドを表示
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        判定 = ""

        If m_ハブを開く Then

            判定 = ""

        Else

            判定 = "ハブを開く"

        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        '現在のシミュレーションの状態に応じて、処理を分ける
        With Me.ステージ.スライドc.Currentスライド

            Select Case .スライドID

                Case 0

                    Select Case .エリア判定(e.X, e.Y).Name

                        Case "ハブ"

                            Me.ステージ.スライドc.SetCurrentスライド(1)

                            Me.ステージ.Show()

                            m_ハブを開く = True

                    End Select

                ' No areas are registered on slide 1, so clicks after success change nothing.
                Case 1

            End Select

        End With

    End Sub
End Class
End Namespace
