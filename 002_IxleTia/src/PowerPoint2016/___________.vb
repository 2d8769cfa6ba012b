' Simulates finding and opening an online template across seven slides, in which alternate presses
' on the main picture box are hit-tested against named areas and change the current slide. Setup
' supplies the expected search text, which the キーワード text box is matched against with the VB Like
' operator. A search can pass that check either by clicking 検索 or by pressing Enter in the box.
' Choosing 分類 reaches the same category slide without any check. Success is recorded in
' m_オンラインテンプレート on reaching slide 6, either by double-clicking the template on slide 4 or by
' pressing 作成 on the slide-5 preview. 判定 returns an empty string on success and the label
' オンラインテンプレート otherwise.
Namespace PowerPoint2016
Public Class オンラインテンプレート
    Inherits Simulation基準

    Private m_キーワード As String
    Private m_オンラインテンプレート As Boolean

    Sub New()
        ' このメソッド呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2016.オンラインテンプレート"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "キーワード As String"

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc.Add(New スライド(3))
        ステージ.スライドc.Add(New スライド(4))
        ステージ.スライドc.Add(New スライド(5))
        ステージ.スライドc.Add(New スライド(6))


        ステージ.スライドc.Item(0).エリアc.Add("ファイル")
        ステージ.スライドc.Item(1).エリアc.Add(New String() {"ホーム", "新規"})
        ステージ.スライドc.Item(2).エリアc.Add(New String() {"ホーム", "検索", "分類"})
        ステージ.スライドc.Item(3).エリアc.Add(New String() {"ホーム", "カテゴリ"})
        ステージ.スライドc.Item(4).エリアc.Add(New String() {"ホーム", "テンプレート"})
        ステージ.スライドc.Item(5).エリアc.Add(New String() {"作成"})

        ' Success starts unset, so 判定 reports failure until slide 6 is reached in this run.
        m_オンラインテンプレート = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(Argments As String)
        Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        ' The stored text is used as a Like pattern, so wildcards apply: for example, a stored
        ' value of テンプ* matches typed text テンプレート.
        m_キーワード = args(0)

        Dalrorio.App倍率変換(キーワード.Location, キーワード.Size)
    End Sub

    Public Overrides Function 判定(Argments As String) As String
        ' The arguments are ignored, because the 判定 pattern is empty.
        If m_オンラインテンプレート = True Then
            Return ""
        Else
            Return "オンラインテンプレート"
        End If
    End Function

    ''' <summary>
    ''' flag makes presses alternate between handled and ignored: odd-numbered presses navigate, and
    ''' even-numbered ones return straight after the base handler.
    ''' </summary>
    Dim flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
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
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select

            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "新規"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        キーワード.Visible = True
                End Select

            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        キーワード.Visible = False
                    Case "検索"
                        ' If the typed text does not match, nothing changes: slide 2 and the text
                        ' box stay on screen.
                        If キーワード.Text Like m_キーワード Then
                            ステージ.スライドc.SetCurrentスライド(3)
                            ステージ.Show()
                            キーワード.Visible = False
                        End If
                    ' This route skips the keyword check and hides the box just as a successful
                    ' search does.
                    Case "分類"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        キーワード.Visible = False
                End Select

            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "カテゴリ"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                End Select

            Case 4
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "テンプレート"
                        ' A double press opens the template directly, while a single press only
                        ' shows the preview on slide 5, where 作成 must still be pressed.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            m_オンラインテンプレート = True
                        Else
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                        End If
                End Select

            Case 5
                ' The second press of a double-click on the template area of slide 4 arrives here,
                ' because the first press has already opened slide 5.
                If e.Clicks = 2 AndAlso ステージ.スライドc.Item(4).エリア判定(e.X, e.Y).Name = "テンプレート" Then
                    ステージ.スライドc.SetCurrentスライド(6)
                    ステージ.Show()
                    m_オンラインテンプレート = True
                    ' Returning here keeps the same press from also being tested against slide 5's
                    ' 作成 area.
                    Exit Sub
                End If
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "作成"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        m_オンラインテンプレート = True
                End Select

        End Select


    End Sub

    ''' <summary>
    ''' On slide 2, focusing the box clears any earlier text before the user types.
    ''' </summary>
    Private Sub キーワード_Enter(sender As Object, e As EventArgs) Handles キーワード.Enter
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 2
                キーワード.Text = ""
        End Select
    End Sub

    Private Sub キーワード_KeyDown(sender As Object, e As KeyEventArgs) Handles キーワード.KeyDown
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
            Case 2
                ' Pressing Enter on slide 2 applies the same Like check and transition as clicking
                ' the 検索 area.
                If e.KeyCode = Keys.Enter Then
                    If キーワード.Text Like m_キーワード Then
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                        キーワード.Visible = False
                    End If
                End If
        End Select

    End Sub

    Private Sub キーワード_TextChanged(sender As Object, e As EventArgs) Handles キーワード.TextChanged

    End Sub

End Class
End Namespace
