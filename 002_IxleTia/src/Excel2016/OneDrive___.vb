' Simulates saving a workbook to OneDrive under a chosen name: file menu, Save As, OneDrive twice,
' a folder, then a save slide where a text box takes the name. Setup supplies two names: one
' pre-filled into the box and one the learner must end up with. It therefore has to run before the
' save slide is reached. MainPictureBox_MouseDown steps through slides 0 to 7 and shows or hides
' the box. The save click and the Enter key in the box both finish on slide 7 and set the done
' flag. 判定 checks that flag and the typed name.
Namespace Excel2016
Public Class OneDriveに保存
    Inherits Simulation基準

    Private WithEvents tm As Timer


    Private m_OneDriveに保存 As Boolean

    ''' <summary>
    ''' Text placed in the name box each time the save slide opens; it is the first Setup argument.
    ''' </summary>
    Private m_元ファイル名 As String
    ''' <summary>
    ''' Name 判定 expects in the box; it is the second Setup argument. The name on its own passes, and
    ''' so does the name with ".docx" appended.
    ''' </summary>
    Private m_ファイル名 As String

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "Excel2016.OneDriveに保存"

        Me.m_ArgmentsPattern判定 = ""
        Me.m_ArgmentsPatternSetup = "元ファイル名 As String,ファイル名 As String"

        ' Slides 0 to 6 get the areas that advance them; slide 7, reached only by saving, gets
        ' none. Slide 5 has both a folder area and an open area, so there are two ways onto the
        ' save slide.
        Me.ステージ.スライドc.Add(8)

        Me.ステージ.スライドc(0).エリアc.Add("ファイル")
        Me.ステージ.スライドc(1).エリアc.Add("名前を付けて保存")
        Me.ステージ.スライドc(2).エリアc.Add("OneDrive")
        Me.ステージ.スライドc(3).エリアc.Add("OneDrive")
        Me.ステージ.スライドc(4).エリアc.Add("フォルダ")


        Me.ステージ.スライドc(5).エリアc.Add(New String() {"フォルダ", "開く"})
        Me.ステージ.スライドc(6).エリアc.Add("保存")

        Me.ステージ.スライドc.SetCurrentスライド(0)
        m_OneDriveに保存 = False
    End Sub
    Private Sub アプリの検索_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Hands the name box to the base class list 位置とサイズを自動調整するコントロール.
        Me.位置とサイズを自動調整するコントロール = New Control() {ファイル名}
    End Sub
    Public Overrides Sub Setup(Argments As String)
        Dim ArgmentsList As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)
        Me.m_元ファイル名 = ArgmentsList(0)
        Me.m_ファイル名 = ArgmentsList(1)
    End Sub
    Public Overrides Function 判定(Argments As String) As String
        ' Unmet items are collected into one string, one per line; an empty result means both
        ' checks passed.
        Dim str As String = ""
        If m_OneDriveに保存 = False Then
            str = "OneDriveに保存"

        End If
        ' Example: with m_ファイル名 "Budget", typing "Budget" or "Budget.docx" passes. Typing
        ' "Budget.xlsx" adds "ファイル名", joined to "OneDriveに保存" by vbCrLf if the save is also
        ' unfinished.
        If ファイル名.Text <> Me.m_ファイル名 AndAlso ファイル名.Text <> Me.m_ファイル名 & ".docx" Then
            If str <> "" Then
                str &= vbCrLf
            End If
            str &= "ファイル名"
        End If

        Return str
    End Function
    ''' <summary>
    ''' Alternates between 0 and 1. Only the first of each pair of calls reaches the base handler
    ''' and the slide logic.
    ''' </summary>
    Private m_MouseDownCounter As Object = 0
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
        If m_MouseDownCounter = 0 Then
            m_MouseDownCounter += 1
        Else
            m_MouseDownCounter = 0
            Exit Sub
        End If
        MyBase.MainPictureBox_MouseDown(sender, e)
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
                    Case "名前を付けて保存"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "OneDrive"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "OneDrive"
                        Me.ステージ.スライドc.SetCurrentスライド(4)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 4
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "フォルダ"

                        ' A double-click (Clicks = 2) on the folder skips slide 5 and opens the
                        ' save slide directly; a single press shows slide 5.
                        If e.Clicks = 2 Then
                            ' Opening the save slide pre-fills the box with the original name and
                            ' selects all of it, so typing replaces it. It also makes the box
                            ' visible, brings it to the front and gives it focus.
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                            ファイル名.Text = Me.m_元ファイル名
                            ファイル名.SelectAll()
                            ファイル名.Visible = True
                            ファイル名.BringToFront()
                            ファイル名.Focus()
                        Else
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 5
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "フォルダ"
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()

                            ファイル名.Text = Me.m_元ファイル名
                            ファイル名.SelectAll()
                            ファイル名.Visible = True
                            ファイル名.BringToFront()
                            ファイル名.Focus()
                        End If
                    ' The open area reaches the save slide on a single click; the folder area here
                    ' needs a double-click.
                    Case "開く"
                        Me.ステージ.スライドc.SetCurrentスライド(6)
                        Me.ステージ.Show()

                        ファイル名.Text = Me.m_元ファイル名
                        ファイル名.SelectAll()
                        ファイル名.Visible = True
                        ファイル名.BringToFront()
                        ファイル名.Focus()
                    Case Else
                End Select
            Case 6
                Dim エリア名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "保存"
                        ' Saving hides the name box and sets the done flag. The typed text is
                        ' kept, because 判定 checks it afterwards.
                        Me.ステージ.スライドc.SetCurrentスライド(7)
                        Me.ステージ.Show()
                        ファイル名.Visible = False
                        m_OneDriveに保存 = True
                    Case Else
                End Select

            Case Else

                Exit Sub
        End Select
    End Sub

    Private Sub ファイル名_KeyDown(sender As Object, e As KeyEventArgs) Handles ファイル名.KeyDown
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 6
                ' Enter in the name box on slide 6 finishes the same way as clicking the save
                ' area. On any other slide, key presses are ignored.
                If e.KeyCode = Keys.Enter Then
                    Me.ステージ.スライドc.SetCurrentスライド(7)
                    Me.ステージ.Show()
                    ファイル名.Visible = False
                    m_OneDriveに保存 = True
                End If


            Case Else
        End Select
    End Sub
End Class
End Namespace
