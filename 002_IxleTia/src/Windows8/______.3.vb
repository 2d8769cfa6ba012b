' Simulates forwarding a received mail across three slides: slide 0 lists the mail, slide 1 shows
' it opened, and slide 2 is the forward form with the 宛先 and 本文 text boxes. 初期設定 builds the slides
' and areas, and Setup passes both boxes to App倍率変換. The mouse handler shows both boxes only on
' slide 2 and sets m_メールの転送 when 送信 is accepted. 判定 checks that flag and then matches each box
' against its own pattern.
Option Explicit On
Option Strict On

Namespace Windows8
Public Class メールの転送

    ''' <summary>
    ''' Becomes True only through an accepted 送信 on slide 2, and no handler below sets it back to
    ''' False.
    ''' </summary>
    Private m_メールの転送 As Boolean
    ''' <summary>
    ''' Counts mouse-downs in pairs, so it holds 1 after the first press of each pair and is reset
    ''' to 0 after the second.
    ''' </summary>
    Dim counter As Integer = 0

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.メールの転送"

        ' The order matters: 判定 takes the first argument as the 宛先 pattern and the second as the
        ' 本文 pattern.
        m_ArgmentsPattern判定 = "宛先 As String,本文 As String"
        m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))

        Me.ステージ.スライドc(0).エリアc.Add(New エリア("転送", エリア.エリアState.オフ))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("受信メール", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("転送", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        Me.ステージ.スライドc(2).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_メールの転送 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(Me.宛先.Location, Me.宛先.Size)
        App倍率変換(Me.本文.Location, Me.本文.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim ArgLst As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Dim 宛先 As String = CType(ArgLst(0), String)
        Dim 本文 As String = CType(ArgLst(1), String)

        Dim ErrorText As String = ""

        If m_メールの転送 = False Then
            ErrorText = "メールの転送"
        End If
        ' Read as (Text Like pattern) = False, because Like and = are applied left to right. For
        ' example, "*@*" accepts any address that contains @.
        If Me.宛先.Text Like 宛先 = False Then
            If ErrorText <> "" Then
                ErrorText &= vbCrLf
            End If
            ErrorText &= "宛先"
        End If
        If Me.本文.Text Like 本文 = False Then
            ' The line break is added only when an earlier check has already failed, so the result
            ' never starts with an empty line.
            If ErrorText <> "" Then
                ErrorText &= vbCrLf
            End If
            ErrorText &= "本文"
        End If

        ' An empty result means all three checks passed; otherwise it lists, in fixed order,
        ' whichever of メールの転送, 宛先 and 本文 failed.
        Return ErrorText
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        counter += 1

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "転送"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.宛先.Visible = True
                        Me.本文.Visible = True
                    Case "受信メール"
                        ' Opening the mail needs a double-click; a single click does nothing here.
                        If e.Clicks = 2 Then
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        End If
                    Case Else
                End Select
            Case 1
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "転送"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        Me.宛先.Visible = True
                        Me.本文.Visible = True
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.宛先.Visible = False
                        Me.本文.Visible = False
                End Select
            Case 2
                Dim Name As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Name
                    Case "送信"
                        ' 送信 acts only when this press made counter 1, that is, on the 1st or 3rd
                        ' press but not on the 2nd or 4th. Otherwise the form stays open.
                        If counter = 1 Then
                            Me.ステージ.スライドc.SetCurrentスライド(0)
                            Me.ステージ.Show()
                            m_メールの転送 = True
                            Me.宛先.Visible = False
                            Me.本文.Visible = False
                        End If
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.宛先.Visible = False
                        Me.本文.Visible = False
                End Select
        End Select

        If counter = 2 Then
            counter = 0
        End If
    End Sub
End Class
End Namespace
