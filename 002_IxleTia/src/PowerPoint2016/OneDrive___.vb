' Simulates a save flow of clicks across slides 0 to 7, with a text box for editing the file name,
' and grades the run on two checks. Setup receives the starting name and the expected name. The
' MouseDown handler advances through named areas and shows a prefilled ファイル名 on slide 6. The save
' is completed either by the "保存" click or by Enter in that box. 判定 then checks m_OneDriveに保存 and
' compares the box text with the expected name.
Namespace PowerPoint2016
Partial Public Class OneDriveに保存
    Inherits Simulation基準

    '引数に関するメンバ変数
#Region "引数に関するメンバ変数"
    Private m_OneDriveに保存 As Boolean
    ''' <summary>
    ''' Text placed into ファイル名 each time slide 6 is entered, taken from the first Setup argument.
    ''' </summary>
    Private m_元ファイル名 As String
    ''' <summary>
    ''' Expected name used by 判定, taken from the second Setup argument.
    ''' </summary>
    Private m_ファイル名 As String
#End Region

#Region "初期設定"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2016.OneDriveに保存"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "元ファイル名 As String,ファイル名 As String"

        ステージ.スライドc.Add(8)

        ステージ.スライドc(0).エリアc.Add("ファイル")
        ステージ.スライドc(1).エリアc.Add("名前を付けて保存")
        ステージ.スライドc(2).エリアc.Add("OneDrive")
        ステージ.スライドc(3).エリアc.Add("OneDrive")
        ステージ.スライドc(4).エリアc.Add("フォルダ")
        ステージ.スライドc(5).エリアc.Add(New String() {"フォルダ", "開く"})
        ステージ.スライドc(6).エリアc.Add("保存")

        'スライドの初期状態設定
        ステージ.スライドc.SetCurrentスライド(0)

        'Argmentsの初期状態設定
        m_OneDriveに保存 = False
    End Sub
#End Region

#Region "コントロールの単純な移動系の処理"
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New Control() {ファイル名}
    End Sub
#End Region

#Region "シミュレート開始前処理 ： Setup ～ 対象ステージのShowMe()"
    Public Overrides Sub Setup(Argments As String)
        ' Arguments are read by position in the order of m_ArgmentsPatternSetup, so the starting
        ' name comes first and the expected name second.
        Dim pArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        m_元ファイル名 = CStr(pArgments(0))
        m_ファイル名 = CStr(pArgments(1))
    End Sub
#End Region

#Region "シミュレート終了時判定"
    Public Overrides Function 判定(Argments As String) As String
        判定 = ""
        ' 判定 also serves as the return variable: it starts empty and gains one entry for each
        ' failed check.
        If Not (m_OneDriveに保存 = True) Then
            判定 = "OneDriveに保存"
        End If
        ' Accepts the exact expected name or that name with ".docx" appended. For example, with
        ' m_ファイル名 = "報告", both "報告" and "報告.docx" pass, and any other text adds "ファイル名".
        If Not ((ファイル名.Text = m_ファイル名) OrElse
                (ファイル名.Text = m_ファイル名 & ".docx")) Then
            ' Entries are separated by vbCrLf, so failing both checks gives "OneDriveに保存", a line
            ' break, then "ファイル名".
            If 判定 <> "" Then 判定 = 判定 & vbCrLf
            判定 = 判定 & "ファイル名"
        End If
    End Function
#End Region

#Region "クリック"
    Dim m_MouseDownCounter = 0
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' Same alternation as in the other simulations: odd-numbered MouseDown events are handled,
        ' and even-numbered ones exit before the base handler runs.
        Select Case m_MouseDownCounter
            Case 0
                m_MouseDownCounter += 1
            Case Else
                m_MouseDownCounter = 0
                Exit Sub
        End Select

        Call MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "名前を付けて保存"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OneDrive"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OneDrive"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "フォルダ"
                        ' With Clicks = 2 the flow skips slide 5 and goes straight to name entry,
                        ' while any other click count only moves to slide 5. The box is filled
                        ' with the starting name and fully selected, so the first keystroke
                        ' replaces it. Focus lets Enter reach ファイル名_KeyDown.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            ファイル名.Text = m_元ファイル名
                            ファイル名.SelectAll()
                            ファイル名.Visible = True
                            ファイル名.BringToFront()
                            ファイル名.Focus()
                        Else
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 5
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "フォルダ"
                        ' On slide 5 only a double click on "フォルダ" reacts, and a single click
                        ' there does nothing.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            ファイル名.Text = m_元ファイル名
                            ファイル名.SelectAll()
                            ファイル名.Visible = True
                            ファイル名.BringToFront()
                            ファイル名.Focus()
                        End If
                    ' Same name-entry setup as the double-click branches, but reached with any
                    ' click count.
                    Case "開く"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        ファイル名.Text = m_元ファイル名
                        ファイル名.SelectAll()
                        ファイル名.Visible = True
                        ファイル名.BringToFront()
                        ファイル名.Focus()
                    Case Else
                End Select
            Case 6
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "保存"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()
                        ファイル名.Visible = False
                        ' One of the two ways the save is recorded, and the other is Enter in
                        ' ファイル名. The box is hidden first so it does not stay over slide 7.
                        m_OneDriveに保存 = True
                    Case Else
                End Select
        End Select
    End Sub
#End Region

#Region "キー入力"
    ''' <summary>
    ''' The MouseDown alternation does not apply here, so a single Enter press on slide 6 finishes
    ''' the save just as the "保存" click does. On any other slide this handler ignores keys.
    ''' </summary>
    Private Sub ファイル名_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ファイル名.KeyDown
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 6
                ' Other keys are not handled here and reach the text box as normal typing.
                If e.KeyCode = Keys.Enter Then
                    ステージ.スライドc.SetCurrentスライド(7)
                    ステージ.Show()
                    ファイル名.Visible = False
                    m_OneDriveに保存 = True
                End If
            Case Else
        End Select
    End Sub
#End Region

End Class
End Namespace
