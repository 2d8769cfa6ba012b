' Simulates replying to a received mail across three slides: slide 0 lists the mail, slide 1 shows
' it opened, and slide 2 is the reply form with the 本文 text box. 初期設定 builds the slides and their
' clickable areas, and Setup passes the text box to App倍率変換. The mouse handler moves between
' slides and records an accepted send in m_メールの返信. 判定 then checks that flag and compares the typed
' body with a pattern.
Option Explicit On
Option Strict On

Namespace Windows8
Public Class メールの返信

    ''' <summary>
    ''' Becomes True only when 送信 is accepted on slide 2, and none of the handlers below clear it;
    ''' 判定 reports "メールの返信" while it is False.
    ''' </summary>
    Private m_メールの返信 As Boolean
    Dim counter As Integer = 0

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.メールの返信"

        ' 判定 reads one argument under this name, which is the pattern the body text must match.
        m_ArgmentsPattern判定 = "本文 As String"
        m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("返信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("返信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_メールの返信 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(Me.本文.Location, Me.本文.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim ArgLst As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Dim 本文 As String = CType(ArgLst(0), String)

        Dim ErrorText As String = ""

        If m_メールの返信 = False Then
            ErrorText = "メールの返信"
        End If
        ' Like and = share precedence and are applied left to right, so this reads (Text Like
        ' pattern) = False. For example, the pattern "*" accepts any body, and "はい*" needs the
        ' body to start with はい.
        If Me.本文.Text Like 本文 = False Then
            If ErrorText <> "" Then
                ErrorText &= vbCrLf
            End If
            ErrorText &= "本文"
        End If

        ' An empty result means both checks passed; otherwise the failed names are joined with
        ' line breaks, giving "メールの返信" & vbCrLf & "本文" when both fail.
        Return ErrorText
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        counter += 1

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "返信"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.本文.Visible = True
                    Case "受信メール"
                        ' Only a double-click opens the mail; a single click leaves slide 0
                        ' showing.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 1
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "返信"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.本文.Visible = True
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.本文.Visible = False
                End Select
            Case 2
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "送信"
                        ' Starting from 0, the 1st press makes counter 1, and the 2nd makes it 2,
                        ' which the reset below returns to 0. So 送信 takes effect only on
                        ' odd-numbered presses, such as the 1st or the 3rd.
                        If counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            m_メールの返信 = True
                            Me.本文.Visible = False
                        End If
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.本文.Visible = False
                End Select
        End Select

        If counter = 2 Then
            counter = 0
        End If
    End Sub
End Class
End Namespace
