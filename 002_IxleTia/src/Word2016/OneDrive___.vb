' Walks a user through saving a document to OneDrive under a given name, then checks both that the
' sequence was finished and that the typed name matches. Setup supplies the starting and expected
' file names, and 初期設定 builds the slides and areas. MainPictureBox_MouseDown advances through
' ファイル, 名前を付けて保存, OneDrive twice and a folder, where a double click skips the selected-folder
' slide. On slide 6 it fills the ファイル名 box with the starting name. Clicking 保存 or pressing Enter
' in that box ends on slide 7 and sets the flag that 判定 checks alongside the box text.
Imports IxleTia.Common
Namespace Word2016
Public Class OneDriveに保存
    Inherits Simulation基準

    Private m_OneDriveに保存 As Boolean
    ''' <summary>
    ''' Name placed in the ファイル名 box when that box appears; Setup takes it from the first argument.
    ''' </summary>
    Private m_元ファイル名 As String
    ''' <summary>
    ''' Name the user is expected to save under; Setup takes it from the second argument, and 判定
    ''' compares the box against it.
    ''' </summary>
    Private m_ファイル名 As String

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Word2016.OneDriveに保存"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "元ファイル名 As String,ファイル名 As String"


        ステージ.スライドc.Add(8)
        ステージ.スライドc(0).エリアc.Add("ファイル")
        ステージ.スライドc(1).エリアc.Add("名前を付けて保存")
        ステージ.スライドc(2).エリアc.Add("OneDrive")
        ステージ.スライドc(3).エリアc.Add("OneDrive")
        ステージ.スライドc(4).エリアc.Add("フォルダ")
        ステージ.スライドc(5).エリアc.Add("フォルダ", "開く")
        ステージ.スライドc(6).エリアc.Add("保存")
        ステージ.スライドc.SetCurrentスライド(0)

        m_OneDriveに保存 = False
    End Sub

    Private Sub アプリの検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New Windows.Forms.Control() {ファイル名}
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        ' The arguments are split by the pattern set in 初期設定: item 0 is the starting name and item
        ' 1 the expected name; if fewer than two items come back, Item(1) throws.
        Dim arg As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
        m_元ファイル名 = arg.Item(0)
        m_ファイル名 = arg.Item(1)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Collects the unmet checks, joined by line breaks; an empty result means both checks
        ' passed.
        Dim 判定文字列 As String = ""
        If m_OneDriveに保存 = False Then
            判定文字列 = "OneDriveに保存"
        End If
        ' The name passes if it equals the expected name either as given or with .docx appended:
        ' with an expected name of 報告書, both 報告書 and 報告書.docx pass, but 報告書.doc does not.
        If ファイル名.Text <> m_ファイル名 AndAlso
                ファイル名.Text <> m_ファイル名 & ".docx" Then
            ' A line break is added only when the flag message is already present, so a filename
            ' failure alone returns just ファイル名.
            If 判定文字列 <> "" Then
                判定文字列 &= vbCrLf
            End If
            判定文字列 &= "ファイル名"
        End If
        Return 判定文字列
    End Function


    Dim m_MouseDownCounter = 0
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The counter toggles between 0 and 1, and every second call exits before the base handler
        ' runs, so only alternate calls move the slides.
        If m_MouseDownCounter = 0 Then
            m_MouseDownCounter += 1
        Else
            m_MouseDownCounter = 0
            Exit Sub
        End If

        MyBase.MainPictureBox_MouseDown(sender, e)

        Dim スライドID As Integer
        スライドID = ステージ.スライドc.Currentスライド.スライドID
        Select Case スライドID
            Case 0
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "名前を付けて保存"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "OneDrive"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "OneDrive"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else
                End Select
            Case 4
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "フォルダ"
                        ' A double click on the folder opens it straight to slide 6; a single
                        ' click selects it and goes to slide 5.
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            ' Prefills the starting name and selects all of it, so typing replaces
                            ' the whole name; slide 5 repeats these same steps.
                            Me.ファイル名.Text = m_元ファイル名
                            Me.ファイル名.SelectAll()
                            Me.ファイル名.Visible = True
                            Me.ファイル名.BringToFront()
                            Me.ファイル名.Focus()
                        Else
                            ステージ.スライドc.SetCurrentスライド(5)
                            ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 5
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "フォルダ"
                        If e.Clicks = 2 Then
                            ステージ.スライドc.SetCurrentスライド(6)
                            ステージ.Show()
                            Me.ファイル名.Text = m_元ファイル名
                            Me.ファイル名.SelectAll()
                            Me.ファイル名.Visible = True
                            Me.ファイル名.BringToFront()
                            Me.ファイル名.Focus()
                        End If
                    ' 開く has the same effect as a double click on the folder.
                    Case "開く"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        Me.ファイル名.Text = m_元ファイル名
                        Me.ファイル名.SelectAll()
                        Me.ファイル名.Visible = True
                        Me.ファイル名.BringToFront()
                        Me.ファイル名.Focus()
                    Case Else
                End Select
            Case 6
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "保存"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()
                        ファイル名.Visible = False
                        ' One of two places the flag becomes True; the other is the Enter key in
                        ' ファイル名_KeyDown.
                        m_OneDriveに保存 = True
                    Case Else
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Enter in the box finishes the save the same way as clicking 保存, but only while slide 6 is
    ''' current; on any other slide, keys are ignored here.
    ''' </summary>
    Private Sub ファイル名_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ファイル名.KeyDown
        Dim スライドID As Integer = ステージ.スライドc.Currentスライド.スライドID
        Select Case スライドID
            Case 6
                If e.KeyCode = Keys.Enter Then
                    ステージ.スライドc.SetCurrentスライド(7)
                    ステージ.Show()
                    ファイル名.Visible = False
                    m_OneDriveに保存 = True
                End If
        End Select
    End Sub

End Class
End Namespace
