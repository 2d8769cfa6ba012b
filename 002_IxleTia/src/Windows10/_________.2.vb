' Simulates resizing a tile over six slides. The start button area moves slide 0 to 1. A
' right-click on the tile moves slide 1 to 2. The サイズ変更 area moves slide 2 to 3, either by a click
' or just by the pointer moving over it. The サイズ area moves slide 3 to 4 and records completion.
' Either of the two エリア外 areas moves slide 4 to 5. The click and mouse-move handlers both change
' the current slide, and 判定 reads the flag.
Namespace Windows10
Public Class タイルのサイズ変更

    Private m_タイルのサイズ変更 As Boolean

    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Public Sub New()
        InitializeComponent()
        ' The picture box is moved into a 1024 by 615 auto-scrolling panel so that large images
        ' scroll.
        Me.Controls.RemoveByKey("MainPictureBox")
        Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(1024, 615)
        Me.MainPanel.Controls.Add(Me.MainPictureBox)
        Me.Controls.Add(Me.MainPanel)
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.タイルのサイズ変更"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ' Six slides are created; slide 5 gets no areas and no handler case.
        Me.ステージ.スライドc.Add(6)

        Me.ステージ.スライドc(0).エリアc.Add("スタートボタン")
        Me.ステージ.スライドc(1).エリアc.Add("タイル")
        Me.ステージ.スライドc(2).エリアc.Add("サイズ変更")
        Me.ステージ.スライドc(3).エリアc.Add("サイズ")
        ' Two separate areas are added on slide 4, and a click on either one moves to the last
        ' slide.
        Me.ステージ.スライドc(4).エリアc.Add("エリア外1", "エリア外2")

        m_タイルのサイズ変更 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        ' Returns an empty string once a size has been chosen; otherwise it returns the step name.
        If m_タイルのサイズ変更 = True Then
            Return ""
        Else
            Return "タイルのサイズ変更"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_Click(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        MyBase.MainPictureBox_Click(CObj(sender), e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "スタートボタン"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                        '押せない
                End Select
            Case 1
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "タイル"
                        ' Only the right button advances from the tile; a left click there is
                        ' ignored.
                        If e.Button = Windows.Forms.MouseButtons.Right Then
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                        Else
                            '処理不要
                        End If
                    Case Else
                        '押せない
                End Select
            Case 2
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    ' This click path is only reached while slide 2 is still current, because
                    ' merely moving the pointer over the same area already moves to slide 3.
                    Case "サイズ変更"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case Else
                        '押せない
                End Select
            Case 3
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "サイズ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                        ' Completion is set when the size is clicked, one step before the last
                        ' slide.
                        Me.m_タイルのサイズ変更 = True
                    Case Else
                        '押せない
                End Select
            Case 4
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)
                Select Case エリア.Name
                    Case "エリア外1", "エリア外2"
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    Case Else
                        '押せない
                End Select
            Case Else
                '処理不要
        End Select

    End Sub

    ''' <summary>
    ''' This is the only handler that advances without a click. It acts on slide 2 alone, so
    ''' hovering over the area anywhere else changes nothing.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Dim スライドID As Integer = Me.ステージ.スライドc.Currentスライド.スライドID
        Select Case スライドID
            Case 2
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)

                Select Case エリア.Name
                    Case "サイズ変更"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case Else
                        'ない
                End Select
        End Select
    End Sub
End Class
End Namespace
