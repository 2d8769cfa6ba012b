' Simulates pinning a tile to the taskbar over six slides. A click with any button on スタートボタン
' opens slide 1, a right click on タイル opens slide 2, その他 opens slide 3, and タスクバーにピン留め opens slide
' 4 and sets m_タスクバーにピン留め. エリア外 on slide 4 then leads to slide 5. Navigation runs in an overridden
' click method rather than mouse-down, and a mouse-move handler also advances from slide 2 to
' slide 3 when the pointer passes over その他. 判定 reports "タスクバーにピン留め" until the pin step is done.
' The constructor places the picture box in a scrolling 1024x615 panel.
Imports System.Windows.Forms
Imports System.Drawing

Namespace Windows10
Public Class タスクバーにピン留め2

    Private m_タスクバーにピン留め As Boolean

    Friend WithEvents MainPanel As System.Windows.Forms.Panel

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' コードが画面外に出てしまうにでデザイナーで調整する
        Me.Controls.RemoveByKey("MainPictureBox")

        'ピクチャボックスオートサイズ
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize

        ' The auto-sized picture box is moved into this scrolling panel so that images larger than
        ' the panel can still be reached.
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

        m_Simulation基準ID = "Windows10.タスクバーにピン留め2"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        With Me.ステージ

            ' Add gets 6, one above the highest slide index (5) used below; slide 5 has no areas.
            .スライドc.Add(6)

            .スライドc(0).エリアc.Add("スタートボタン")

            .スライドc(1).エリアc.Add("タイル")
            .スライドc(2).エリアc.Add("その他")

            .スライドc(3).エリアc.Add("タスクバーにピン留め")

            ' Same exclusion setup as other exercises: 対象外 is flagged and linked to エリア外, and only
            ' a hit reported as エリア外 advances from slide 4.
            .スライドc(4).エリアc.Add(New String() {"エリア外", "対象外"})

            .スライドc(4).エリアc.FindByName("対象外").エリア判定対象外 = True

            .スライドc(4).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {.スライドc(4).エリアc.FindByName("対象外")}


        End With

        m_タスクバーにピン留め = False

        '最初のスライドを表示
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        判定 = ""

        If m_タスクバーにピン留め = False Then

            判定 = "タスクバーにピン留め"

        End If

    End Function

    ''' <summary>
    ''' Receives MouseEventArgs, so both the button and the position are available; there is no
    ''' alternate-event toggle here, so every call is evaluated.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        MyBase.MainPictureBox_Click(sender, e)

        '現在のシミュレーションの状態に応じて、処理を分ける
        With Me.ステージ.スライドc.Currentスライド

            Select Case .スライドID

                Case 0

                    Select Case .エリア判定(e.X, e.Y).Name

                        Case "スタートボタン"

                            Me.ステージ.スライドc.SetCurrentスライド(1)

                            Me.ステージ.Show()

                    End Select

                Case 1

                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "タイル"

                            ' Only a right click on the tile advances; a left click on it leaves
                            ' slide 1 current.
                            If e.Button = MouseButtons.Right Then

                                Me.ステージ.スライドc.SetCurrentスライド(2)

                                Me.ステージ.Show()

                            End If

                    End Select


                Case 2

                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "その他"

                            Me.ステージ.スライドc.SetCurrentスライド(3)

                            Me.ステージ.Show()


                    End Select

                Case 3

                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "タスクバーにピン留め"


                            Me.ステージ.スライドc.SetCurrentスライド(4)


                            Me.ステージ.Show()

                            ' Completion for 判定 is recorded at slide 4, and the later エリア外 click
                            ' only moves on to slide 5.
                            m_タスクバーにピン留め = True


                    End Select


                Case 4


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "エリア外"


                            Me.ステージ.スライドc.SetCurrentスライド(5)


                            Me.ステージ.Show()


                    End Select


            End Select

        End With

    End Sub


    ''' <summary>
    ''' Duplicates the slide 2 click branch on hover, so the pointer passing over その他 advances to
    ''' slide 3 without a click; on every other slide this handler does nothing.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove

        With Me.ステージ.スライドc.Currentスライド
            Select Case .スライドID
                Case 2


                    Select Case .エリア判定(e.X, e.Y).Name


                        Case "その他"


                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()


                    End Select


            End Select
        End With

    End Sub
End Class
End Namespace
