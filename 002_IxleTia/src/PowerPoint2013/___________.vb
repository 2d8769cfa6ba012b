' Simulates creating a presentation from an online template: the user opens ファイル, picks 新規, finds
' templates by keyword or by category, and opens one by double-click or with 作成. Setup stores a
' keyword pattern from its argument and passes the キーワード text box's location and size to
' Dalrorio.App倍率変換. The click and key handlers show that box on slide 2 and hide it on leaving.
' Reaching slide 6 sets m_オンラインテンプレート, which 判定 reports.
Namespace PowerPoint2013
Public Class オンラインテンプレート
    Inherits IxleTia.Simulation基準

    ''' <summary>
    ''' Used as the right side of the Like operator, so wildcards apply: with a pattern of テーマ* the
    ''' text テーマ 青 matches but 青 テーマ does not.
    ''' </summary>
    Private m_キーワード As String
    Private m_オンラインテンプレート As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2013.オンラインテンプレート"
        m_ArgmentsPattern判定 = ""
        ' Setup expects one string argument, parsed with this pattern.
        m_ArgmentsPatternSetup = "キーワード As String"

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))
        ' Slide 6 gets no areas; it is the finished state and clicks on it do nothing.
        Me.ステージ.スライドc.Item(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc.Item(1).エリアc.Add(New String() {"ホーム", "新規"})
        Me.ステージ.スライドc.Item(2).エリアc.Add(New String() {"ホーム", "検索", "分類"})
        Me.ステージ.スライドc.Item(3).エリアc.Add(New String() {"ホーム", "カテゴリ"})
        Me.ステージ.スライドc.Item(4).エリアc.Add(New String() {"ホーム", "テンプレート"})
        Me.ステージ.スライドc.Item(5).エリアc.Add(New String() {"作成"})
        m_オンラインテンプレート = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub


    Public Overrides Sub Setup(ByVal Argments As String)
        Dim arr As ArrayList

        arr = GetArgments(Argments, m_ArgmentsPatternSetup)
        ' Only the first parsed value is kept, and it becomes the pattern checked on slide 2.
        m_キーワード = arr.Item(0)
        Dalrorio.App倍率変換(キーワード.Location, キーワード.Size)
    End Sub


    ''' <summary>
    ''' Returns an empty string once slide 6 has been reached, otherwise the task text オンラインテンプレート.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_オンラインテンプレート Then
            Return ""
        End If
        Return ("オンラインテンプレート")
    End Function

    ''' <summary>
    ''' Toggled on every press. A press that finds it True resets it and returns before the slide
    ''' logic, so only alternate presses reach the Select below, while the base handler runs for all
    ''' of them.
    ''' </summary>
    Dim flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        If Not flag Then
            flag = True
        Else
            flag = False
            Return
        End If

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select

            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    ' The keyword box is visible only while slide 2 is shown and is hidden on
                    ' every way out of it.
                    Case "新規"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        キーワード.Visible = True
                    Case Else
                End Select

            Case 2
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    Case "検索"
                        ' A search that does not match the pattern leaves slide 2 as it is; 分類
                        ' reaches slide 3 without any keyword.
                        If キーワード.Text Like m_キーワード Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                            キーワード.Visible = False
                        End If
                    Case "分類"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    Case Else
                End Select

            Case 3
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "カテゴリ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case Else
                End Select

            Case 4
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "テンプレート"
                        ' e.Clicks is 2 on the second press of a double-click, which goes straight
                        ' to slide 6; a single click opens slide 5 instead.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            m_オンラインテンプレート = True
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        End If

                    Case Else
                End Select

            Case 5
                ' The second press of a double-click on the template area of slide 4 arrives here,
                ' because the first press has already opened slide 5.
                If e.Clicks = 2 AndAlso Me.ステージ.スライドc.Item(4).エリア判定(e.X, e.Y).Name = "テンプレート" Then
                    Me.ステージ.スライドc.SetCurrentスライド(6)
                    Me.ステージ.Show()
                    m_オンラインテンプレート = True
                    Exit Sub
                End If
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "作成"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        m_オンラインテンプレート = True
                    Case Else
                End Select

            ' Slide 6 ends the task, so presses on it change nothing.
            Case 6

        End Select
    End Sub


    ''' <summary>
    ''' Entering the box on slide 2 clears it, so each search is typed from an empty box.
    ''' </summary>
    Private Sub キーワード_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles キーワード.Enter
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 2
                キーワード.Text = ""
            Case Else

        End Select
    End Sub
    Private Sub キーワード_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles キーワード.KeyDown
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0

            ' Pressing Enter in the box does the same as clicking 検索, including leaving the slide
            ' unchanged on a mismatch.
            Case 2 'キーワード入力
                If e.KeyValue = Keys.Enter Then
                    If キーワード.Text Like m_キーワード Then
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    End If
                End If

        End Select

    End Sub

    Private Sub キーワード_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles キーワード.TextChanged

    End Sub
End Class
End Namespace
