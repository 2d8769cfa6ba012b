Namespace Windows8
Public Class デスクトップの表示
    Inherits Simulation基準
    'このシミュレーション特有の変数はここに追記

#Region "Simulation基準 Override Function and Sub Function()"
    ''' <summary>
    ''' Completion flag read by 判定. Only a click on the デスクトップ area of slide 0 sets it to True, and
    ''' each run of 初期設定 resets it to False.
    ''' </summary>
    Private m_デスクトップの表示 As Boolean
#End Region
#Region "Initialize Form"
    Public Sub New()
        InitializeComponent()
        ' Moves the picture box into a 1024x615 scrolling panel so the wide screenshot scrolls.
        Controls.RemoveByKey("MainPictureBox")
        ' AutoSize sizes the picture box to its image, so the panel shows scrollbars whenever the
        ' image is larger than 1024x615.
        MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        MainPanel = New Panel
        MainPanel.AutoScroll = True
        MainPanel.Location = New Point(0, 0)
        MainPanel.Name = "MainPanel"
        MainPanel.Size = New System.Drawing.Size(1024, 615)
        MainPanel.Controls.Add(MainPictureBox)
        Me.Controls.Add(MainPanel)
    End Sub
#End Region

#Region "ステージ初期化 and Argmentsパターンの設定 and ステージ情報の配列を初期化 and 初期状態にする１"
    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows8.デスクトップの表示"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        'ステージ情報の配列を初期化
        ステージ.スライドc.Add(2)
        ステージ.スライドc(0).エリアc.Add("デスクトップ")

        '初期状態にする１
        m_デスクトップの表示 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
#End Region

    Public Overrides Sub Setup(ByVal Argments As String)
        '初期状態にする２
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Returns empty once the desktop click happened, otherwise the exercise name.
        If m_デスクトップの表示 Then
            Return ""
        Else
            Return "デスクトップの表示"
        End If
    End Function

#Region "Controlのイベント"
    ''' <summary>
    ''' e.X and e.Y are client coordinates of the picture box itself, so area hits stay in image
    ''' coordinates however far the panel is scrolled.
    ''' </summary>
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Only slide 0 is handled, so once the click has moved to slide 1, further clicks change
        ' nothing here.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ' The single click on the desktop area completes the exercise.
                        m_デスクトップの表示 = True
                        ステージ.Show()
                    ' A click outside the desktop area leaves the slide and the flag unchanged, so
                    ' the user can try again.
                    Case Else
                End Select
        End Select
    End Sub
#End Region

#Region "SubForm Control Public Method&Property"
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
#End Region

End Class
End Namespace
