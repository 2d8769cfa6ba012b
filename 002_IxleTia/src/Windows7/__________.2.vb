' Simulates narrowing a search. The user types two keywords separated by one space into txtキーワード,
' then either clicks the "検索" area or presses Enter. Both paths hide the box, move to slide 1 and
' set m_キーワードの絞り込み. "戻る" on slide 1 clears and reshows the box and returns to slide 0, leaving the
' flag set. Setup must run before a search so that the expected keywords and the box placement are
' known.
Namespace Windows7
Public Class キーワードの絞り込み
    Inherits Simulation基準

    Private m_キーワードの絞り込み As Boolean
    Private m_キーワード1 As String
    Private m_キーワード2 As String

    '独自に必要
    Public Sub New()

        '設計者のサポートで必要です。
        InitializeComponent()

    End Sub

    '初期設定は独自につくる必要あり
    Protected Overrides Sub 初期設定()
        '基本型
        m_Simulation基準ID = "Windows7.キーワードの絞り込み"
        m_ArgmentsPattern判定 = ""
        ' The pattern lists two required strings and then four optional integers. Setup reads the
        ' parsed values by position in exactly this order.
        m_ArgmentsPatternSetup = "キーワード1 As String, キーワード2 As String, Optional X As Integer = 203, Optional Y As Integer = 305, Optional W As Integer = 279, Optional H As Integer = 12"

        '定義
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc.Item(0).エリアc.Add(New エリア("検索", エリア.エリアState.オフ))
        ステージ.スライドc.Item(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        'その他初期化
        m_キーワードの絞り込み = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    'Setup時の処理
    Public Overrides Sub Setup(ByVal Argments As String)
        ' args(0) and args(1) are the keywords, and args(2) to args(5) are X, Y, W and H for the
        ' text box.
        Dim args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)

        '必須
        m_キーワード1 = args(0)
        m_キーワード2 = args(1)
        '任意
        txtキーワード.Location = New Point(args(2), args(3))
        ' With the listed defaults, the box is placed at (203, 305) with size 279×12.
        txtキーワード.Size = New Size(args(4), args(5))
    End Sub

    '判定の実体
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_キーワードの絞り込み = True Then
            Return ""
        Else
            Return "キーワードの絞り込み"
        End If
    End Function

    'クリック等の処理
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "検索"
                        If txtキーワード.Text = (m_キーワード1 & "　" & m_キーワード2) OrElse txtキーワード.Text = (m_キーワード1 & " " & m_キーワード2) Then
                            txtキーワード.Visible = False
                            ステージ.スライドc.SetCurrentスライド(1)
                            ステージ.Show()
                            m_キーワードの絞り込み = True
                        End If
                End Select

            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' Clearing the text means a repeat attempt requires retyping both
                        ' keywords.
                        txtキーワード.Text = ""
                        txtキーワード.Visible = True
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' This repeats the 検索 click check, so a change to the accepted text must be made in both
    ''' places.
    ''' </summary>
    Private Sub txtキーワード_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtキーワード.KeyDown
        If e.KeyValue = Keys.Enter Then
            ' The text box sits on top of slide 0 and is hidden on success, so Enter can complete
            ' the task only while slide 0 is showing.
            If txtキーワード.Text = (m_キーワード1 & "　" & m_キーワード2) OrElse txtキーワード.Text = (m_キーワード1 & " " & m_キーワード2) Then
                txtキーワード.Visible = False
                ステージ.スライドc.SetCurrentスライド(1)
                ステージ.Show()
                m_キーワードの絞り込み = True
            End If
        End If
    End Sub

End Class
End Namespace
