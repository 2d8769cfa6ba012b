' Simulates composing and sending an email across two slides. Slide 0 offers 新規作成, which opens
' slide 1 with three text boxes and the 送信 and 閉じる areas. Clicks on MainPictureBox drive the slide
' changes, show or hide the boxes, and set m_メールの送信 when 送信 is clicked. 判定 then checks that flag
' and compares each box with its expected pattern. It returns the failed labels joined by line
' breaks, or an empty string when every check passes.
Namespace Windows7


Public Class メールの送信
    Inherits Simulation基準

    ''' <summary>
    ''' Only the 送信 click sets this to True, and nothing resets it after 初期設定. A later 新規作成 followed
    ''' by 閉じる still counts as sent.
    ''' </summary>
    Dim m_メールの送信 As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Protected Overrides Sub 初期設定()
        'ここにSimulation基準を記述する
        m_Simulation基準ID = "Windows7.メールの送信"
        ' The order of these three names fixes which expected value 判定 reads from ArgmentsList at
        ' indices 0, 1 and 2.
        m_ArgmentsPattern判定 = "宛先 As String,件名 As String,本文 As String"
        m_ArgmentsPatternSetup = ""
        'ステージなどを準備するコードをここに記述

        'スライドの宣言
        ステージ.スライドc.Add(New スライド(0))
        'エリアの宣言（必要数）
        ステージ.スライドc.Add(New スライド(1))
        'エリアの宣言（必要数）

        ステージ.スライドc(0).エリアc.Add(New エリア("新規作成", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("送信", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))
        m_メールの送信 = False
        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        ' Each text box's Location and Size pass through App倍率変換. Setup ignores Argments.
        App倍率変換(Me.宛先.Location, Me.宛先.Size)
        App倍率変換(Me.件名.Location, Me.件名.Size)
        App倍率変換(Me.本文.Location, Me.本文.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        ' ArgmentsList must contain at least three items, or the indexing below throws.
        Dim ArgmentsList As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        Dim _宛先 As String = CStr(ArgmentsList(0))
        Dim _件名 As String = CStr(ArgmentsList(1))
        Dim _本文 As String = CStr(ArgmentsList(2))

        Dim エラー As String = ""

        ' Every failed check adds its label, with vbCrLf placed only between labels. For example,
        ' an unsent mail plus a wrong subject gives "メールの送信" & vbCrLf & "件名", with no leading or
        ' trailing break.
        If Not m_メールの送信 Then
            エラー = "メールの送信"
        End If

        ' Like treats the expected argument as a pattern, so an expected 件名 of "会議*" accepts
        ' "会議の件" and "*" accepts anything.
        If Not 宛先.Text Like _宛先 Then
            If エラー <> "" Then
                エラー &= vbCrLf
            End If
            エラー &= "宛先"
        End If

        If Not 件名.Text Like _件名 Then
            If エラー <> "" Then
                エラー &= vbCrLf
            End If
            エラー &= "件名"
        End If

        If Not 本文.Text Like _本文 Then
            If エラー <> "" Then
                エラー &= vbCrLf
            End If
            エラー &= "本文"
        End If

        Return エラー

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                ' Clicks outside the named areas match no Case and change nothing.
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "新規作成"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                        ' The input boxes appear only while the compose slide is current.
                        Me.宛先.Visible = True
                        Me.件名.Visible = True
                        Me.本文.Visible = True

                End Select
            Case 1
                Dim Area名 As String = Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case Area名
                    Case "送信"
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                        m_メールの送信 = True
                        Me.宛先.Visible = False
                        Me.件名.Visible = False
                        Me.本文.Visible = False

                    ' Returns to slide 0 exactly like 送信, but leaves m_メールの送信 untouched.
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
