' Simulates composing and sending an e-mail on a two-slide stage and then checks the result.
' Clicking the compose area on slide 0 switches to slide 1 and shows the address, subject and body
' inputs. On slide 1, the send area returns to slide 0, marks the mail as sent and hides the
' inputs, while the close area returns without marking it. 判定 then tests the sent flag and the
' typed texts.
Namespace WindowsVista
Public Class メールの送信
    Inherits Simulation基準
    Private m_メールの送信 As Boolean
    ''' <summary>
    ''' Slide 0 holds only the compose area, and slide 1 holds the send and close areas. The area
    ''' names must match the Case labels in MainPictureBox_MouseDown. The sent flag starts False and
    ''' slide 0 is made current.
    ''' </summary>
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "WindowsVista.メールの送信"
        m_ArgmentsPattern判定 = "宛先 As String,件名 As String,本文 As String"
        m_ArgmentsPatternSetup = ""
        With Me.ステージ
            .スライドc.Add(New IxleTia.スライド(0))
            .スライドc.Add(New IxleTia.スライド(1))
            .スライドc(0).エリアc.Add(New IxleTia.エリア("メールの作成", エリア.エリアState.オフ))
            .スライドc(1).エリアc.Add(New IxleTia.エリア("送信", エリア.エリアState.オフ))
            .スライドc(1).エリアc.Add(New IxleTia.エリア("閉じる", エリア.エリアState.オフ))
            m_メールの送信 = False
            .スライドc.SetCurrentスライド(0)
        End With
    End Sub

    ''' <summary>
    ''' The argument is not read. The three inputs only have their location and size passed through
    ''' App倍率変換.
    ''' </summary>
    Public Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(Me.宛先.Location, Me.宛先.Size)
        App倍率変換(Me.件名.Location, Me.件名.Size)
        App倍率変換(Me.本文.Location, Me.本文.Size)
    End Sub
    ''' <summary>
    ''' Splits the argument into three Like patterns (address, subject, body) and collects the name
    ''' of each failed check, with the unsent check first, joined by CRLF. An empty result means
    ''' everything passed. Example: sent, address matching, subject and body not matching gives "件名"
    ''' &amp; vbCrLf &amp; "本文".
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim arg_c As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
        Dim 宛先 As String = arg_c(0)
        Dim 件名 As String = arg_c(1)
        Dim 本文 As String = arg_c(2)
        Dim エラーメッセージ As String
        エラーメッセージ = ""
        If m_メールの送信 = False Then
            エラーメッセージ = "メールの送信"
        End If
        If Me.宛先.Text Like 宛先 = False Then
            If エラーメッセージ <> "" Then
                エラーメッセージ &= vbCrLf
            End If
            エラーメッセージ &= "宛先"
        End If
        If Me.件名.Text Like 件名 = False Then
            If エラーメッセージ <> "" Then
                エラーメッセージ &= vbCrLf
            End If
            エラーメッセージ &= "件名"
        End If
        If Me.本文.Text Like 本文 = False Then
            If エラーメッセージ <> "" Then
                エラーメッセージ &= vbCrLf
            End If
            エラーメッセージ &= "本文"
        End If
        Return エラーメッセージ
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "メールの作成"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        Me.宛先.Visible = True
                        Me.件名.Visible = True
                        Me.本文.Visible = True
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "送信"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        m_メールの送信 = True
                        Me.宛先.Visible = False
                        Me.件名.Visible = False
                        Me.本文.Visible = False
                    ' Closing leaves the sent flag as it was, so 判定 still reports the mail as
                    ' unsent.
                    Case "閉じる"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        Me.宛先.Visible = False
                        Me.件名.Visible = False
                        Me.本文.Visible = False
                End Select
        End Select
    End Sub

End Class
End Namespace
