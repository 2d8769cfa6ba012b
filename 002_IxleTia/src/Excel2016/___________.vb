' Simulates creating a workbook from an online template. The path is file menu, New, then either a
' keyword search or a category list, then a category, a template, and finally creation on slide 6.
' Setup supplies a Like pattern that the typed keyword must match before the search moves on. 判定
' reports the task until the done flag is set. The keyword box appears only on the search slide,
' is cleared when it gains focus there, and is hidden when that slide is left through its areas.
' The home area on slides 1 to 4 returns to slide 0 and leaves the flag as it is.
Namespace Excel2016
Public Class オンラインテンプレート
    Inherits Simulation基準

#Region "引数フィールドリスト"
    ''' <summary>
    ''' Like pattern from Setup; the keyword text must match it for the search to advance.
    ''' </summary>
    Dim m_キーワード As String
#End Region


    ''' <summary>
    ''' Set on reaching slide 6, either by double-clicking a template or by clicking the create area
    ''' on the preview slide.
    ''' </summary>
    Private m_オンラインテンプレート As Boolean


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Excel2016.オンラインテンプレート"
        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = "キーワード As String"

        ' Seven slides are added one by one. Only slides 0 to 5 get areas, so slide 6 is the end
        ' screen where clicks do nothing.
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc.Add(New スライド(3))
        Me.ステージ.スライドc.Add(New スライド(4))
        Me.ステージ.スライドc.Add(New スライド(5))
        Me.ステージ.スライドc.Add(New スライド(6))

        Me.ステージ.スライドc(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc(1).エリアc.Add(New String() {"ホーム", "新規"})
        Me.ステージ.スライドc(2).エリアc.Add(New String() {"ホーム", "検索", "分類"})
        Me.ステージ.スライドc(3).エリアc.Add(New String() {"ホーム", "カテゴリ"})
        Me.ステージ.スライドc(4).エリアc.Add(New String() {"ホーム", "テンプレート"})
        Me.ステージ.スライドc(5).エリアc.Add(New String() {"作成"})

        m_オンラインテンプレート = False
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.位置とサイズを自動調整するコントロール = New Control() {キーワード}
    End Sub
    Public Overrides Sub Setup(Argments As String)
        Dim ArgmentsList As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)
        Me.m_キーワード = ArgmentsList(0)
    End Sub
    Public Overrides Function 判定(Argments As String) As String

        ' Returns an empty string once a template has been created; otherwise returns the task
        ' name as the unmet item.
        If m_オンラインテンプレート = True Then
            Return ""
        Else
            Return "オンラインテンプレート"
        End If

    End Function
    ''' <summary>
    ''' Flips on every call. The base handler runs on each call before this check, but the slide
    ''' logic runs only on the first of each pair of calls.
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

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ファイル"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    ' Showing the keyword box here pairs with hiding it on every exit from slide
                    ' 2.
                    Case "新規"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        キーワード.Visible = True
                    Case Else
                End Select

            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    Case "検索"
                        ' VB Like match: with m_キーワード "*budget*", the text "monthly budget"
                        ' passes. A mismatch leaves the learner on slide 2 with nothing changed.
                        If キーワード.Text Like Me.m_キーワード Then
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                            キーワード.Visible = False
                        End If
                    ' The category area reaches slide 3 without any keyword check.
                    Case "分類"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    Case Else
                End Select

            Case 3
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "カテゴリ"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case Else
                End Select

            Case 4
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "ホーム"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case "テンプレート"
                        ' A double-click on the template finishes at once. A single press opens
                        ' preview slide 5, where the create area also finishes.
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
                ' Any other press on slide 5 is matched against slide 5's own areas, where only
                ' the create area does anything.
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "作成"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()
                        m_オンラインテンプレート = True
                    Case Else
                End Select


            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub キーワード_Enter(sender As Object, e As EventArgs) Handles キーワード.Enter

        ' The box empties when focus enters it on the search slide, so each visit starts with a
        ' blank keyword.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 2
                キーワード.Text = ""


            Case Else
        End Select
    End Sub


    Private Sub キーワード_KeyDown(sender As Object, e As KeyEventArgs) Handles キーワード.KeyDown
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
            Case 2
                ' Enter runs the same Like check as clicking the search area. On slide 0 and all
                ' other slides, key presses do nothing.
                If e.KeyCode = Keys.Enter Then
                    If キーワード.Text Like Me.m_キーワード Then
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        キーワード.Visible = False
                    End If
                End If

            Case Else
        End Select
    End Sub

    Private Sub キーワード_TextChanged(sender As Object, e As EventArgs) Handles キーワード.TextChanged

    End Sub
End Class
End Namespace
