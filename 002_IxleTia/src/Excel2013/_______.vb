' Simulates inserting an online picture into an Excel 2013 sheet over slides 0 to 6: click a cell,
' the 挿入 tab and オンライン画像, search by keyword, then choose the first image. Setup supplies the
' expected search keyword and twelve hover captions. The mouse, focus and key handlers move
' between slides by named area or typed keyword, and they show or hide the keyword and caption
' text boxes. Choosing image 1 sets m_オンライン画像の挿入, which 判定 reports.
Namespace Excel2013
Public Class オンライン画像
    Inherits Simulation基準

    Private m_キーワード As String
    Private m_オンライン画像の挿入 As Boolean
    ''' <summary>
    ''' Upper bound 11 gives twelve captions, indexes 0 to 11, one for each 画像 area on slide 4.
    ''' </summary>
    Private m_画像コメント(11) As String

    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Slides 0 to 5 each get the areas that are clicked to advance; slide 6 is the finished screen
    ''' and has no areas. Area names must match the strings tested in the handlers.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Excel2013.オンライン画像"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "キーワード As String," &
                                 "画像コメント1 As String," &
                                 "画像コメント2 As String," &
                                 "画像コメント3 As String," &
                                 "画像コメント4 As String," &
                                 "画像コメント5 As String," &
                                 "画像コメント6 As String," &
                                 "画像コメント7 As String," &
                                 "画像コメント8 As String," &
                                 "画像コメント9 As String," &
                                 "画像コメント10 As String," &
                                 "画像コメント11 As String," &
                                 "画像コメント12 As String"
        ステージ.スライドc.Add(7)
        ステージ.スライドc(0).エリアc.Add("セル")
        ステージ.スライドc(1).エリアc.Add({"挿入"})
        ステージ.スライドc(2).エリアc.Add({"オンライン画像"})
        ステージ.スライドc(3).エリアc.Add({"検索"})
        ステージ.スライドc(4).エリアc.Add({"画像1", "画像2", "画像3", "画像4", "画像5", "画像6", "画像7", "画像8", "画像9", "画像10", "画像11", "画像12"})
        ステージ.スライドc(5).エリアc.Add({"挿入"})
        m_オンライン画像の挿入 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dim ArgmentsArrayList As ArrayList
        ' Parsed by the Setup pattern into thirteen values in pattern order. Index 0 is the
        ' keyword, and indexes 1 to 12 are captions 1 to 12, each stored one position lower; for
        ' example, 画像コメント5 lands in m_画像コメント(4).
        ArgmentsArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
        m_キーワード = ArgmentsArrayList(0)
        m_画像コメント(0) = ArgmentsArrayList(1)
        m_画像コメント(1) = ArgmentsArrayList(2)
        m_画像コメント(2) = ArgmentsArrayList(3)
        m_画像コメント(3) = ArgmentsArrayList(4)
        m_画像コメント(4) = ArgmentsArrayList(5)
        m_画像コメント(5) = ArgmentsArrayList(6)
        m_画像コメント(6) = ArgmentsArrayList(7)
        m_画像コメント(7) = ArgmentsArrayList(8)
        m_画像コメント(8) = ArgmentsArrayList(9)
        m_画像コメント(9) = ArgmentsArrayList(10)
        m_画像コメント(10) = ArgmentsArrayList(11)
        m_画像コメント(11) = ArgmentsArrayList(12)
        App倍率変換(キーワード.Location, キーワード.Size)
        App倍率変換(画像コメント.Location, 画像コメント.Size)
    End Sub
    ''' <summary>
    ''' Returns an empty string once an image has been inserted, otherwise the task name; Argments
    ''' is ignored.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_オンライン画像の挿入 = True Then
            Return ""
        Else
            Return "オンライン画像の挿入"
        End If
    End Function
    ''' <summary>
    ''' Toggled on every MouseDown. A call that finds it False sets it and runs the slide logic; the
    ''' next call clears it and returns early, so only every other call navigates.
    ''' </summary>
    Private flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        If flag = False Then
            flag = True
        Else
            flag = False
            Exit Sub
        End If
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "セル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "挿入"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Opening the search slide shows the keyword box; it is hidden again when the
                    ' search runs.
                    Case "オンライン画像"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        キーワード.Visible = True
                    Case Else
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Searching by click moves to the results without checking the keyword, unlike
                    ' pressing Enter in キーワード_KeyDown. The caption box is emptied, so it shows
                    ' nothing until an image is hovered.
                    Case "検索"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        キーワード.Visible = False
                        画像コメント.Text = ""
                        画像コメント.Visible = True
                    Case Else
                End Select
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    ' Only 画像1 responds to clicks; the other images only change the hover caption.
                    ' A MouseDown with Clicks equal to 2 inserts straight away at slide 6, while a
                    ' single click shows the preview slide 5 with caption 1.
                    Case "画像1"
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            画像コメント.Visible = False
                            m_オンライン画像の挿入 = True
                        Else
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                            画像コメント.Text = m_画像コメント(0)
                        End If
                    Case Else
                End Select
            Case 5
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "挿入"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        ' The insert button on the preview completes the task and hides the
                        ' caption.
                        m_オンライン画像の挿入 = True
                        画像コメント.Visible = False
                    Case Else
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Entering the keyword box on the search slide clears any earlier text.
    ''' </summary>
    Private Sub キーワード_Enter(sender As Object, e As EventArgs) Handles キーワード.Enter
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 3
                キーワード.Text = ""
            Case Else
        End Select
    End Sub
    Private Sub キーワード_KeyDown(sender As Object, e As KeyEventArgs) Handles キーワード.KeyDown
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
            Case 3
                If e.KeyValue = Windows.Forms.Keys.Enter Then
                    ' Matched with the Visual Basic Like operator, so wildcards in m_キーワード apply;
                    ' for example, "ネコ*" accepts "ネコ 画像". Input that does not match leaves the
                    ' slide unchanged.
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        キーワード.Visible = False
                        画像コメント.Text = ""
                        画像コメント.Visible = True
                    End If
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' On the results slide, hovering 画像N shows caption N, stored at index N−1; for example, 画像3
    ''' shows m_画像コメント(2). Hovering anywhere else keeps the last caption shown.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "画像1"
                        画像コメント.Text = m_画像コメント(0)
                    Case "画像2"
                        画像コメント.Text = m_画像コメント(1)
                    Case "画像3"
                        画像コメント.Text = m_画像コメント(2)
                    Case "画像4"
                        画像コメント.Text = m_画像コメント(3)
                    Case "画像5"
                        画像コメント.Text = m_画像コメント(4)
                    Case "画像6"
                        画像コメント.Text = m_画像コメント(5)
                    Case "画像7"
                        画像コメント.Text = m_画像コメント(6)
                    Case "画像8"
                        画像コメント.Text = m_画像コメント(7)
                    Case "画像9"
                        画像コメント.Text = m_画像コメント(8)
                    Case "画像10"
                        画像コメント.Text = m_画像コメント(9)
                    Case "画像11"
                        画像コメント.Text = m_画像コメント(10)
                    Case "画像12"
                        画像コメント.Text = m_画像コメント(11)
                    Case Else
                End Select
            Case Else
        End Select
    End Sub
End Class
End Namespace
