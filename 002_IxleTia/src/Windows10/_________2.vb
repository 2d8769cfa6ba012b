' Simulates naming a group. Clicking スタートボタン on slide 0 and then グループ名 on slide 1 reaches slide 2,
' where the txtアプリ名 text box is shown and focused. Pressing Enter there with text equal to m_グループ名
' moves to slide 3, sets m_グループ名を付ける and hides the box. A click on エリア外 on slide 3 then leads to
' slide 4. 判定 reports "グループ名を付ける" until the name is accepted. Mouse-downs are handled only on
' alternate calls via dblClickBugFlag, while key handling has no such gate.
Imports System.Windows.Forms

Namespace Windows10
Public Class グループ名を付ける2

    Private m_グループ名を付ける As Boolean
    Private m_グループ名 As String

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows10.グループ名を付ける2"

        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        With Me.ステージ

            ' Add gets 5, one more than the highest index (4) reached; slide 2 registers no areas
            ' because it is driven by the keyboard.
            .スライドc.Add(5)

            .スライドc(0).エリアc.Add("スタートボタン")

            .スライドc(1).エリアc.Add("グループ名")

            ' 対象外 is flagged with エリア判定対象外 and attached to エリア外 through エリア判定対象外エリア; only a hit
            ' reported as エリア外 advances in the mouse-down handler.
            .スライドc(3).エリアc.Add(New String() {"エリア外", "対象外"})

            .スライドc(3).エリアc.FindByName("対象外").エリア判定対象外 = True

            .スライドc(3).エリアc.FindByName("エリア外").エリア判定対象外エリア = New エリア() {.スライドc(3).エリアc.FindByName("対象外")}


        End With

        m_グループ名を付ける = False
        ' Expected answer ("ツール"); it is compared with = against txtアプリ名.Text, so extra spaces or
        ' other text make the check fail.
        m_グループ名 = "ツール"

        '最初のスライドを表示
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String

        判定 = ""

        If m_グループ名を付ける = False Then

            判定 = "グループ名を付ける"

        End If

    End Function

    Private dblClickBugFlag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        If dblClickBugFlag = True Then

            dblClickBugFlag = False

        Else

            dblClickBugFlag = True

            '現在のシミュレーションの状態に応じて、処理を分ける
            With Me.ステージ.スライドc.Currentスライド

                Select Case .スライドID

                    Case 0

                        Select Case .エリア判定(e.X, e.Y).Name

                            Case "スタートボタン"

                                Me.ステージ.スライドc.SetCurrentスライド(1)

                                Me.ステージ.Show()

                        End Select

                    Case 1

                        Select Case .エリア判定(e.X, e.Y).Name

                            Case "グループ名"

                                Me.ステージ.スライドc.SetCurrentスライド(2)

                                Me.ステージ.Show()

                                ' The box is shown only here and hidden again on success, so
                                ' typing is possible only while slide 2 is current.
                                txtアプリ名.Visible = True

                                txtアプリ名.Focus()

                        End Select


                    ' Slide 2 waits for keyboard input, so clicks there do nothing.
                    Case 2


                    Case 3

                        Select Case .エリア判定(e.X, e.Y).Name


                            Case "エリア外"

                                Me.ステージ.スライドc.SetCurrentスライド(4)

                                Me.ステージ.Show()


                        End Select


                End Select

            End With

        End If

    End Sub

    Private Sub txtアプリ名_TextChanged(sender As Object, e As System.EventArgs) Handles txtアプリ名.TextChanged


    End Sub

    Private Sub アプリの検索_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtアプリ名.KeyDown

        ' Key presses on any slide other than 2 are ignored.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID

            Case 2

                ' KeyData includes modifier keys, so only a bare Enter matches and Shift+Enter
                ' does not; a wrong name leaves slide 2 and the box in place so the user can
                ' retry.
                If e.KeyData = Keys.Enter Then

                    If m_グループ名 <> "" Then

                        If txtアプリ名.Text = m_グループ名 Then

                            Me.ステージ.スライドc.SetCurrentスライド(3)

                            Me.ステージ.Show()

                            m_グループ名を付ける = True

                            txtアプリ名.Visible = False

                        End If

                    End If

                End If

        End Select

    End Sub
End Class
End Namespace
