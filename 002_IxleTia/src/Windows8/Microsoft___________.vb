' Simulates the Windows 8 steps for switching a local user to a Microsoft account as a series of
' slides that react to where the mouse is. 初期設定 builds the table of click areas per slide and
' starts at slide 0. MouseMove handles hovering over screen corners and the charm bar, while
' MouseDown handles button clicks: it moves forward, returns to slide 5 on キャンセル, or shows and
' places the input panels for the current form page. Clicking スタート on slide 14 or 16 sets the
' completion flag that 判定 reports. Setup fills nine input fields from an argument string laid out
' by m_ArgmentsPatternSetup.
Namespace Windows8
Public Class Microsoftアカウントへの切り替え
    Inherits Simulation基準

#Region "引数"
    ''' <summary>
    ''' Set True only by a スタート click on slide 14 or 16 and reset to False in 初期設定; 判定 reads it.
    ''' </summary>
    Private m_Microsoftアカウントへの切り替え As Boolean
    ''' <summary>
    ''' Filled by position in Setup from the parsed argument list.
    ''' </summary>
    Private CurPW, Mail, NewPW, 姓, 名, Post, Tel, Q As String
    Private A As String
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.Microsoftアカウントへの切り替え"
        ' Empty pattern, and 判定 does not read its Argments parameter.
        m_ArgmentsPattern判定 = ""
        ' Nine comma-separated entries; their order must match indexes 0 to 8 read in Setup.
        m_ArgmentsPatternSetup = "CurPW As String," & _
                "Mail As String," & _
                "NewPW As String," & _
                "姓 As String," & _
                "名 As String," & _
                "Post As String," & _
                "Tel As String," & _
                "Q as String," & _
                "A As String"


        With ステージ
            ' The slide at each index receives the area names listed for it. Slides 0 to 16 get
            ' areas here; slide 17, reached after スタート, gets none, so MouseDown has no case for
            ' it.
            .スライドc.Add(18)
            .スライドc(0).エリアc.Add({"画面右上", "画面右下"})
            .スライドc(1).エリアc.Add({"チャーム", "チャーム外"})
            .スライドc(2).エリアc.Add({"設定", "チャーム外"})
            .スライドc(3).エリアc.Add({"PC設定", "チャーム外"})
            .スライドc(4).エリアc.Add("ユーザー")
            .スライドc(5).エリアc.Add("MSAへの切り替え")
            .スライドc(6).エリアc.Add({"次へ", "キャンセル"})
            .スライドc(7).エリアc.Add({"次へ", "キャンセル"})
            .スライドc(8).エリアc.Add({"次へ", "キャンセル"})
            .スライドc(9).エリアc.Add({"次へ", "キャンセル"})
            .スライドc(10).エリアc.Add({"次へ", "キャンセル"})
            .スライドc(11).エリアc.Add({"次へ", "キャンセル"})
            .スライドc(12).エリアc.Add({"完了", "キャンセル"})
            .スライドc(13).エリアc.Add({"画面左下", "画面右上", "画面右下"})
            .スライドc(14).エリアc.Add("スタート")
            .スライドc(15).エリアc.Add({"チャーム", "チャーム外"})
            .スライドc(16).エリアc.Add({"スタート", "チャーム外"})
            ' Cleared before showing slide 0 so that each initialisation starts in the
            ' not-completed state.
            m_Microsoftアカウントへの切り替え = False
            .スライドc.SetCurrentスライド(0)
        End With
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

        ' Entries are read by index, so a string with fewer than nine values fails on the first
        ' missing index.
        Dim ArgmentsList As System.Collections.ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
        CurPW = ArgmentsList(0)
        Mail = ArgmentsList(1)
        NewPW = ArgmentsList(2)
        姓 = ArgmentsList(3)
        名 = ArgmentsList(4)
        Post = ArgmentsList(5)
        Tel = ArgmentsList(6)
        Q = ArgmentsList(7)
        A = ArgmentsList(8)
    End Sub

    ''' <summary>
    ''' Returns an empty string once the switch has been completed, and the simulation's name
    ''' otherwise.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_Microsoftアカウントへの切り替え Then
            Return ""
        Else
            Return "Microsoftアカウントへの切り替え"
        End If
    End Function

    ''' <summary>
    ''' Flipped on every MouseDown so that only alternate presses reach the slide logic.
    ''' </summary>
    Private flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Example: the first press sets flag to True and is handled, the second resets it and
        ' exits, and the third is handled again. The base handler above still runs for every
        ' press.
        If flag Then
            flag = False
            Exit Sub
        Else
            flag = True
        End If
        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Slides 0, 1, 13 and 15 change on hover in MouseMove, so clicks there do nothing.
            Case 0
            Case 1
            Case 2
                ' The name of the area under the cursor selects the transition; a point outside
                ' every listed area matches no case, and the slide stays.
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case "チャーム外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 3
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "PC設定"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case "チャーム外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 4
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "ユーザー"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                End Select
            Case 5
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "MSAへの切り替え"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                        ' t1 is masked only while slide 6 is shown; both exits from slide 6 clear
                        ' the mask again.
                        t1.PasswordChar = "●"
                        コントロール非表示All()
                        コントロールの設定({"pt1"}, {New Point(317, 203)})
                End Select
            Case 6
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "次へ"
                        ステージ.スライドc.SetCurrentスライド(7)
                        ステージ.Show()
                        t1.PasswordChar = "" : コントロール非表示All()
                        コントロールの設定({"pt1"}, {New Point(172, 141)})
                    Case "キャンセル"
                        t1.PasswordChar = "" : コントロール非表示All()
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                End Select
            Case 7
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "次へ"
                        ステージ.スライドc.SetCurrentスライド(8)
                        ステージ.Show()
                        コントロール非表示All()
                        コントロールの設定({"pt1", "pt2", "pt3", "pt4", "pt5", "pt6"}, {New Point(331, 142), _
                                                                                        New Point(331, 202), _
                                                                                        New Point(331, 262), _
                                                                                        New Point(331, 322), _
                                                                                        New Point(331, 382), _
                                                                                        New Point(331, 502)})
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show() : コントロール非表示All()
                End Select
            Case 8
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "次へ"
                        ステージ.スライドc.SetCurrentスライド(9)
                        ステージ.Show()
                        コントロール非表示All()
                        コントロールの設定({"pt1", "pt2", "pc1"}, {New Point(331, 182), _
                                                                   New Point(331, 362), _
                                                                   New Point(331, 302)})
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show() : コントロール非表示All()
                End Select
            Case 9
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "次へ"
                        ステージ.スライドc.SetCurrentスライド(10)
                        ステージ.Show()
                        コントロール非表示All()
                        コントロールの設定({"年", "月", "日", "男", "女"}, _
                                           {New Point, New Point, New Point, New Point, New Point})
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show() : コントロール非表示All()
                End Select
            Case 10
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "次へ"
                        ステージ.スライドc.SetCurrentスライド(11)
                        ステージ.Show()
                        コントロール非表示All({"年", "月", "日", "男", "女"})
                        コントロールの設定({"pt1"}, _
                                           {New Point(331, 260)})
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show() : コントロール非表示All()
                End Select
            Case 11
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "次へ"
                        ステージ.スライドc.SetCurrentスライド(12)
                        ステージ.Show() : コントロール非表示All()
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show() : コントロール非表示All()
                End Select
            Case 12
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    ' From slide 12 the next slide is 12 + 1 = 13, where the bottom-left or right
                    ' corners are hovered.
                    Case "完了" : ステージ.スライドc.SetCurrentスライド(ステージ.スライドc.Currentスライド.スライドID + 1)
                        ステージ.Show()
                    Case "キャンセル"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                End Select
            Case 13
            Case 14
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "スタート"
                        ' Completion is recorded before slide 17 is shown, so 判定 returns an empty
                        ' string from then on.
                        m_Microsoftアカウントへの切り替え = True
                        ステージ.スライドc.SetCurrentスライド(17)
                        ステージ.Show()
                End Select
            Case 15
            Case 16
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "スタート"
                        m_Microsoftアカウントへの切り替え = True
                        ステージ.スライドc.SetCurrentスライド(17)
                        ステージ.Show()
                    ' Closing the charm bar from slide 16 goes back to slide 13, not to slide 0.
                    Case "チャーム外"
                        ステージ.スライドc.SetCurrentスライド(13)
                        ステージ.Show()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Hover transitions only; slides not listed here ignore mouse movement.
    ''' </summary>
    Protected Sub MainPictureBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseMove
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    ' Either right corner opens the charm bar on slide 1.
                    Case "画面右下"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case "画面右上"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "チャーム"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    ' Leaving the charm bar returns to slide 0, where the corners must be hovered
                    ' again.
                    Case "チャーム外"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
            Case 13
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "画面左下"
                        ステージ.スライドc.SetCurrentスライド(14)
                        ステージ.Show()
                    ' Either right corner opens the charm bar on slide 15; the bottom-left corner
                    ' goes to the start tile on slide 14.
                    Case "画面右下", "画面右上"
                        ステージ.スライドc.SetCurrentスライド(15)
                        ステージ.Show()
                End Select
            Case 15
                Dim エリア As String = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア
                    Case "チャーム"
                        ステージ.スライドc.SetCurrentスライド(16)
                        ステージ.Show()
                    Case "チャーム外"
                        ステージ.スライドc.SetCurrentスライド(13)
                        ステージ.Show()
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' name and location are paired by index and must have the same length; a location equal to
    ''' Nothing leaves that control where it is.
    ''' </summary>
    Private Sub コントロールの設定(ByVal name() As String, ByVal location() As Point)
        ' The outer loop walks the fixed control list, so a name that is not in コントロール is silently
        ' skipped.
        For Each ctrl As Control In コントロール
            For i As Integer = 0 To UBound(name)
                If ctrl.Name = name(i) Then
                    ctrl.Visible = True
                    ' For a Point, Nothing means Point.Empty, so an explicit New Point(0, 0) also
                    ' leaves the position unchanged.
                    If location(i) <> Nothing Then ctrl.Location = location(i)
                    ctrl.BackColor = Color.FromArgb(210, 204, 225)
                    For Each f As Control In ctrl.Controls
                        ' Other child controls are emptied so that earlier input is cleared, while
                        ' ComboBox children keep their text.
                        If Not (TypeOf f Is ComboBox) Then f.Text = ""
                        If TypeOf f Is TextBox Then CType(f, TextBox).Select(0, 0)
                        f.BackColor = Color.FromArgb(210, 204, 225)
                        ' Only children of the first named panel get focus; when it has several
                        ' children, the last one focused keeps it.
                        If i = 0 Then f.Focus()
                    Next
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Hides all twelve controls in コントロール except those whose names appear in 例外; for example,
    ''' passing {"年"} leaves only 年 visible among them.
    ''' </summary>
    Private Sub コントロール非表示All(Optional ByVal 例外 As String() = Nothing)
        For Each ctrl As Control In コントロール
            If Not 例外かどうか(ctrl.Name, 例外) Then
                ctrl.Visible = False
            End If
        Next
    End Sub
    Private Function 例外かどうか(ByVal 対象 As String, ByVal 例外 As String()) As Boolean
        ' Nothing means no exceptions, so every control is hidden.
        If 例外 Is Nothing Then Return False
        For Each s In 例外
            If 対象 = s Then Return True
        Next
        Return False
    End Function

    Private ReadOnly Property コントロール() As Control()
        Get
            ' The twelve controls that the show and hide helpers act on; controls outside this
            ' array, such as t1, are never hidden by them.
            Return {pt1, pt2, pt3, pt4, pt5, pt6, pc1, 年, 月, 日, 男, 女}
        End Get
    End Property
    ''' <summary>
    ''' Fills the year, month and day lists once when the form loads.
    ''' </summary>
    Private Sub Microsoftアカウントへの切り替え_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim 現在の年 As Integer = Year(Now)
        ' Newest year first, counting down to 1905 inclusive, so the list holds the current year −
        ' 1904 entries.
        For T = 現在の年 To 1905 Step -1
            c年.Items.Add(T)
        Next

        For T = 1 To 12
            ' Index 0 holds 1月, so the selected index is one less than the month number.
            c月.Items.Add(T & "月")
        Next

        ' Always 31 entries, whatever the month, with a 日 suffix on each number.
        For T = 1 To 31
            c日.Items.Add(T & "日")
        Next
    End Sub

End Class
End Namespace
