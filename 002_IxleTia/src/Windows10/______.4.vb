' Simulates searching for an app and then launching it over four slides. A press on the 検索 area on
' slide 0 moves to slide 1 and shows and focuses the text box. Typing a matching name there moves
' to slide 2 and records the search. A press on the アプリ area on slide 2 moves to slide 3 and
' records the launch. Setup supplies the expected name, and 判定 lists whichever of the two steps is
' still unfinished.
Namespace Windows10
Public Class アプリの検索

    Private m_アプリの起動 As Boolean
    Private m_アプリの検索 As Boolean
    Private m_アプリ名 As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows10.アプリの検索"
        m_ArgmentsPattern判定 = ""
        ' Setup accepts one optional argument, 検索アプリ名, parsed with this pattern.
        m_ArgmentsPatternSetup = "Optional 検索アプリ名 As String="

        Me.ステージ.スライドc.Add(4)
        Me.ステージ.スライドc(0).エリアc.Add("検索")
        Me.ステージ.スライドc(2).エリアc.Add("アプリ")

        m_アプリの検索 = False
        m_アプリの起動 = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Private Sub アプリの検索_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New System.Windows.Forms.Control() {txtアプリ名}
    End Sub

    Public Overrides Sub Setup(Argments As String)

        Dim args As System.Collections.ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup)
        ' The first parsed value becomes the expected name. If it is empty, 判定 skips the search
        ' check and any text change on slide 1 advances.
        m_アプリ名 = CStr(args.Item(0))

    End Sub

    Public Overrides Function 判定(Argments As String) As String

        判定 = ""
        If m_アプリの起動 = False Then
            判定 = "アプリの起動"
        End If
        If m_アプリ名 <> "" AndAlso m_アプリの検索 = False Then
            If 判定 <> "" Then
                判定 = 判定 & vbNewLine
            End If
            判定 = 判定 & "アプリの検索"
        End If

    End Function

    ''' <summary>
    ''' flag toggles on every press, so after the base handler runs, alternate presses return early:
    ''' the first press is handled, the second ignored, the third handled, and so on.
    ''' </summary>
    Private flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(CObj(sender), e)
        If flag Then
            flag = False
            Return
        Else
            flag = True
        End If

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 0
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)

                Select Case エリア.Name
                    Case "検索"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        Me.txtアプリ名.Visible = True
                        Me.txtアプリ名.Focus()
                    Case Else
                        'エリア外
                End Select
            ' Slides 1 and 3 ignore presses; slide 1 advances only through the text box handler.
            Case 1
                '回答

            Case 2
                Dim エリア As エリア = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y)

                Select Case エリア.Name
                    Case "アプリ"
                        Me.ステージ.スライドc.SetCurrentスライド(3)
                        Me.ステージ.Show()
                        Me.m_アプリの起動 = True
                    Case Else
                        'エリア外
                End Select
            Case 3
                '回答
        End Select

    End Sub

    Private Sub txtアプリ名_TextChanged(sender As Object, e As System.EventArgs) Handles txtアプリ名.TextChanged
        Dim スライドID As Integer = Me.ステージ.スライドc.Currentスライド.スライドID

        Select Case スライドID
            Case 1
                ' Both sides are lower-cased before the Like match, so the match ignores case and
                ' the expected name may hold Like wildcards such as * or ?. For example, Note*
                ' matches notepad.
                If Me.m_アプリ名 = "" OrElse LCase(Me.txtアプリ名.Text) Like LCase(Me.m_アプリ名) Then
                    Me.ステージ.スライドc.SetCurrentスライド(2)
                    Me.ステージ.Show()
                    ' Only slide 1 reacts, so once this moves to slide 2, later edits to the
                    ' hidden box change nothing.
                    Me.txtアプリ名.Visible = False
                    Me.m_アプリの検索 = True
                End If
        End Select
    End Sub
End Class
End Namespace
