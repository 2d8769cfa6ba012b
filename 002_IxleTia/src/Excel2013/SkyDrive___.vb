' Simulates saving an Excel 2013 workbook to SkyDrive through a chain of slides, and checks both
' the save and the typed file name. Setup reads the original and expected names from its argument
' string. Clicking through the slides shows a text box prefilled with the original name, and 保存 or
' Enter in that box sets m_SkyDriveに保存. On slide 4, a timer set to the system double-click time
' separates a single click on the folder (slide 5) from a double click (straight to slide 6).
Namespace Excel2013
Public Class SkyDriveに保存
    Inherits Simulation基準

#Region "Define"
    ''' <summary>
    ''' Set only by clicking 保存 on slide 6 or by pressing Enter in the text box.
    ''' </summary>
    Private m_SkyDriveに保存 As Boolean
    Private m_元ファイル名 As String
    ''' <summary>
    ''' The expected name, which 判定 accepts with or without ".xlsx".
    ''' </summary>
    Private m_ファイル名 As String
#End Region

    Public Sub New()
        Me.InitializeComponent()
    End Sub

#Region "スライド定義を行ってください ※この部分の記述は必須"
    Protected Overrides Sub 初期設定()
        ' The interval is the system double-click time, so a pending single click on slide 4 is
        ' acted on only if no second click arrives within that time.
        tm = New Timer
        tm.Interval = System.Windows.Forms.SystemInformation.DoubleClickTime
        m_Simulation基準ID = "Excel2013.SkyDriveに保存"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "元ファイル名 As String,ファイル名 As String"
        '
        'スライドの遷移や、押されるエリアの指定を初期マップに登録してください
        '
        Me.ステージ.スライドc.Add(8)
        Me.ステージ.スライドc(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc(1).エリアc.Add("名前を付けて保存")
        Me.ステージ.スライドc(2).エリアc.Add("SkyDrive")
        Me.ステージ.スライドc(3).エリアc.Add("参照")
        Me.ステージ.スライドc(4).エリアc.Add("フォルダ")
        Me.ステージ.スライドc(5).エリアc.Add("開く")
        Me.ステージ.スライドc(6).エリアc.Add("保存")
        '
        'なお、初期のスライドは最初のスライドに設定しておく必要があります
        '
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
#End Region
    Public Overrides Sub Setup(ByVal Argments As String)
        '
        'Simulationを起動するためのSetupが実行された時、起動してはならない場合は、ここでワーニングを宣言してください
        '
        'Argments内の文字列を取得してください
        '
        Dim ArgArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        ' Arguments come back in the order of m_ArgmentsPatternSetup: the original name first,
        ' then the expected name.
        m_元ファイル名 = ArgArray(0)
        m_ファイル名 = ArgArray(1)
        'ファイル名の解釈変換を行ってください
        Dalrorio.App倍率変換(ファイル名.Location, ファイル名.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim fall As String = ""
        '
        '検証に利用するコードを書いてください
        '
        If m_SkyDriveに保存 = False Then
            fall = "SkyDriveに保存"
        End If
        ' Example: expected "Report" accepts "Report" or "Report.xlsx". If the save was also
        ' missed, the result is "SkyDriveに保存" and "ファイル名" separated by CRLF. An empty result means
        ' every check passed.
        If ファイル名.Text <> m_ファイル名 AndAlso ファイル名.Text <> m_ファイル名 & ".xlsx" Then
            If fall <> "" Then
                fall += vbCrLf
            End If
            fall += "ファイル名"
        End If
        Return fall
    End Function

#Region "検証処理"
    Private eMouseDown As MouseEventArgs
    Private hash As Integer
    Private WithEvents tm As Timer

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' A MouseDown whose event-args hash matches the previous one is ignored. Otherwise the
        ' args are kept so tm_Tick can hit-test the same point later.
        If e.GetHashCode = hash Then
            Exit Sub
        Else
            eMouseDown = e
            hash = e.GetHashCode
            ' A single click starts the timer only on slide 4, where tm_Tick acts. Slide 4 has
            ' no case here, so a single click on its folder is resolved later by the timer.
            If e.Clicks = 1 Then
                tm.Enabled = (Me.ステージ.スライドc.Currentスライド.スライドID = 4)
                Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                    Case 0
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "ファイル"
                                Me.ステージ.スライドc.SetCurrentスライド(1)
                                Me.ステージ.Show()
                        End Select
                    Case 1
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "名前を付けて保存"
                                Me.ステージ.スライドc.SetCurrentスライド(2)
                                Me.ステージ.Show()
                        End Select
                    Case 2
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "SkyDrive"
                                Me.ステージ.スライドc.SetCurrentスライド(3)
                                Me.ステージ.Show()
                        End Select
                    Case 3
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "参照"
                                Me.ステージ.スライドc.SetCurrentスライド(4)
                                Me.ステージ.Show()
                        End Select
                    Case 5
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "開く"
                                Me.ステージ.スライドc.SetCurrentスライド(6)
                                Me.ステージ.Show()
                                ファイル名.Text = m_元ファイル名
                                ファイル名.SelectAll()
                                ファイル名.Visible = True
                                ファイル名.BringToFront()
                                ファイル名.Focus()

                        End Select
                    Case 6
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "保存"
                                Me.ステージ.スライドc.SetCurrentスライド(7)
                                Me.ステージ.Show()
                                ファイル名.Visible = False
                                m_SkyDriveに保存 = True

                        End Select
                End Select
            Else
                ' A second click stops the timer and cancels the pending single-click action, so a
                ' double click on the folder skips slide 5. A double click arrives as a one-click
                ' MouseDown followed by a two-click one, so both branches run in turn.
                tm.Enabled = False
                Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                    Case 4
                        Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                            Case "フォルダ"
                                Me.ステージ.スライドc.SetCurrentスライド(6)
                                Me.ステージ.Show()
                                ファイル名.Text = m_元ファイル名
                                ファイル名.SelectAll()
                                ファイル名.Visible = True
                                ファイル名.BringToFront()
                                ファイル名.Focus()
                        End Select
                End Select
            End If
        End If
    End Sub
    Private Sub ファイル名_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ファイル名.KeyDown
        ' Key value 13 is Enter; it finishes the save exactly as clicking 保存 does.
        If e.KeyValue = 13 Then
            Me.ステージ.スライドc.SetCurrentスライド(7)
            Me.ステージ.Show()
            ファイル名.Visible = False
            m_SkyDriveに保存 = True
        End If
    End Sub

    Private Sub tm_Tick(sender As Object, e As EventArgs) Handles tm.Tick
        ' Checking Enabled again drops a tick that arrives after the timer was stopped. Disabling
        ' the timer first makes the single-click action run only once. The stored eMouseDown point
        ' is hit-tested.
        If tm.Enabled Then
            tm.Enabled = False
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name
                        Case "フォルダ"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                    End Select
            End Select
        End If
    End Sub
#End Region
End Class
End Namespace
