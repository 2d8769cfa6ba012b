' Simulates saving a document to SkyDrive through eight slides and a file-name text box. Setup
' reads the original and expected file names from its argument string, and 初期設定 builds the slides
' and their areas. Clicks in MainPictureBox_MouseDown, the delayed single click in tm_Tick and
' Enter in the name box move through the slides, and reaching slide 7 sets m_SkyDriveに保存. 判定 then
' reports whether the save step and the file name are still unmet.
Namespace Word2013
Public Class SkyDriveに保存
    Inherits IxleTia.Simulation基準
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        tm = New Timer
        ' Double-click time lets slide 4 tell a single click on フォルダ, handled in tm_Tick, from a
        ' double click, handled in the mouse handler.
        tm.Interval = SystemInformation.DoubleClickTime

        Me.m_Simulation基準ID = "Word2013.SkyDriveに保存"
        Me.m_ArgmentsPattern判定 = ""
        ' Setup parses its argument against this pattern, so the first value becomes m_元ファイル名 and
        ' the second m_ファイル名.
        Me.m_ArgmentsPatternSetup = "元ファイル名 As String,ファイル名 As String"

        With Me.ステージ.スライドc
            .Add(8)
            .Item(0).エリアc.Add("ファイル")
            .Item(1).エリアc.Add("名前を付けて保存")
            .Item(2).エリアc.Add("SkyDrive")
            .Item(3).エリアc.Add("参照")
            .Item(4).エリアc.Add("フォルダ")
            .Item(5).エリアc.Add("開く")
            .Item(6).エリアc.Add("保存")
            .SetCurrentスライド(0)
            Exit Sub
        End With
    End Sub

    Public Overloads Overrides Sub Setup(ByVal Argments As System.String)

        Dim lst As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)

        ' Setup must run before slide 6 is reached, since the name box is filled from m_元ファイル名
        ' there and 判定 compares against m_ファイル名.
        Me.m_元ファイル名 = lst(0)
        Me.m_ファイル名 = lst(1)

        Dalrorio.App倍率変換(Me.ファイル名.Location, Me.ファイル名.Size)


    End Sub

    ''' <summary>
    ''' Builds a newline-separated list of unmet items, empty when both pass. With m_ファイル名 = "報告書",
    ''' the text "報告書.docx" passes, "報告" adds ファイル名, and if slide 7 was never reached the result has
    ''' both items on two lines.
    ''' </summary>
    Public Overloads Overrides Function 判定(ByVal Argments As String) As String
        Dim 判定文字 As String = ""

        If Me.m_SkyDriveに保存 = False Then
            判定文字 = "SkyDriveに保存"
        End If
        If (Me.ファイル名.Text <> Me.m_ファイル名 AndAlso Me.ファイル名.Text <> Me.m_ファイル名 + ".docx") Then
            ' Adds the line break only between items, so a single item has none.
            If 判定文字 <> "" Then
                判定文字 &= vbNewLine
            End If
            判定文字 &= "ファイル名"
        End If

        Return 判定文字
    End Function
    Private hash As Integer
    Private eMouseDown As MouseEventArgs
    Private WithEvents tm As System.Windows.Forms.Timer
    Private m_SkyDriveに保存 As Boolean
    Private m_元ファイル名 As String
    Private m_ファイル名 As String
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Skips an event whose hash code matches the last one handled, so the same MouseEventArgs
        ' is not processed twice.
        If e.GetHashCode = hash Then Exit Sub
        eMouseDown = e
        hash = e.GetHashCode

        If e.Clicks = 1 Then
            ' Only slide 4 delays a single click; the Select has no case 4, so the move to slide 5
            ' happens in tm_Tick unless a second click cancels it.
            tm.Enabled = (Me.ステージ.スライドc.Currentスライド.スライドID = 4)
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "ファイル" Then
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    End If
                Case 1
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "名前を付けて保存" Then
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    End If
                Case 2
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "SkyDrive" Then
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    End If
                Case 3
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "参照" Then
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    End If
                Case 5
                    ' The name box starts with the original name fully selected, so typing
                    ' replaces it; 判定 later checks what was left in it.
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "開く" Then
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        ファイル名.Text = Me.m_元ファイル名
                        ファイル名.SelectAll()
                        ファイル名.Visible = True
                        ファイル名.BringToFront()
                        ファイル名.Focus()
                    End If
                Case 6
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "保存" Then
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                        ファイル名.Visible = False
                        Me.m_SkyDriveに保存 = True
                    End If
            End Select
        Else
            ' A double click on フォルダ skips slide 5 and opens the name box directly.
            tm.Enabled = False
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 4
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name = "フォルダ" Then
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        ファイル名.Text = Me.m_元ファイル名
                        ファイル名.SelectAll()
                        ファイル名.Visible = True
                        ファイル名.BringToFront()
                        ファイル名.Focus()
                    End If
            End Select
        End If
    End Sub

    Private Sub ファイル名_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ファイル名.KeyDown


        ' 13 is Enter; it completes the save like the 保存 click on slide 6.
        If e.KeyValue = 13 Then
            Me.ステージ.スライドc.SetCurrentスライド(7)
            Me.ステージ.Show()
            ファイル名.Visible = False
            Me.m_SkyDriveに保存 = True
        End If

    End Sub

    Private Sub tm_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tm.Tick
        ' Disabling first makes each single click act only once.
        If tm.Enabled = True Then
            tm.Enabled = False
            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 4
                    If Me.ステージ.スライドc.Currentスライド.エリア判定(eMouseDown.X, eMouseDown.Y).Name = "フォルダ" Then
                        Me.ステージ.スライドc.SetCurrentスライド(5)
                        Me.ステージ.Show()
                    End If
            End Select
        End If
    End Sub

End Class
End Namespace
