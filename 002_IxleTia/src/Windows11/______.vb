' Simulates finding an app through the search box and launching it, and checks both steps. Setup
' stores the app name to type. The start button or the search button on slide 0 leads to slide 2,
' where the text box is shown and focused. Typing in it, not a click, advances to slide 3 once the
' text fits the name, and a click on Word1 or Word2 there records the launch.
Namespace Windows11
Public Class アプリの検索
    Inherits Simulation基準
    Private m_アプリの起動 As Boolean
    Private m_アプリの検索 As Boolean
    Private m_アプリ名 As String

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.アプリの検索"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = "Optional 検索アプリ名 As String="
        ステージ.スライドc.Add(5)
        ステージ.スライドc(0).エリアc.Add("スタートボタン")
        ステージ.スライドc(0).エリアc.Add("検索ボタン")
        ステージ.スライドc(1).エリアc.Add("検索ボックス")
        ステージ.スライドc(2).エリアc.Add("検索ボックス")
        ステージ.スライドc(3).エリアc.Add("Word1")
        ステージ.スライドc(3).エリアc.Add("Word2")
        m_アプリの検索 = False
        m_アプリの起動 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Private Sub アプリの検索_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        位置とサイズを自動調整するコントロール = New Windows.Forms.Control() {Me.txtアプリ名}
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        ' The first parsed value is the optional 検索アプリ名 from the pattern set in 初期設定. It feeds
        ' both the match in txtアプリ名_TextChanged and the condition in 判定.
        Dim r_Argments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
        m_アプリ名 = CType(r_Argments(0), String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim str As String = ""
        If Not m_アプリの起動 Then str = "アプリの起動"
        ' The search step is required only when a name was given. Example: with the name "word"
        ' and nothing done, the result is "アプリの起動", a newline, then "アプリの検索". After launching, the
        ' result is "" because reaching slide 3 already set the search flag.
        If m_アプリ名 <> "" Then
            If Not m_アプリの検索 Then
                If str <> "" Then str = str & vbNewLine
                str = str & "アプリの検索"
            End If
        End If
        Return str
    End Function
    Dim flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)
        ' Toggles on each call, so only every other invocation is processed: the first call goes
        ' through and sets flag, and the next one clears it and returns.
        If flag = True Then
            flag = False
            Return
        End If
        flag = True

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "スタートボタン"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case "検索ボタン"
                        ステージ.スライドc.SetCurrentスライド(2)
                        Me.txtアプリ名.Visible = True
                        Me.txtアプリ名.Focus()
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索ボックス"
                        ステージ.スライドc.SetCurrentスライド(2)
                        Me.txtアプリ名.Visible = True
                        Me.txtアプリ名.Focus()
                        ステージ.Show()
                End Select
            ' Clicks on slide 2 do nothing; this slide is left only by typing.
            Case 2
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "Word1", "Word2"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        m_アプリの起動 = True
                End Select
        End Select
    End Sub

    Private Sub txtアプリ名_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtアプリ名.TextChanged
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 2
                ' Like treats the configured name as a pattern, and LCase on both sides makes the
                ' match case-insensitive. With an empty name any typed text advances slide 2.
                If m_アプリ名 = "" OrElse LCase(txtアプリ名.Text) Like LCase(m_アプリ名) Then
                    ステージ.スライドc.SetCurrentスライド(3)
                    ステージ.Show()
                    Me.txtアプリ名.Visible = False
                    m_アプリの検索 = True
                End If
        End Select
    End Sub
End Class
End Namespace
