' Simulates sending a collection to Excel through a chain of slides. 初期設定 registers one clickable
' area per step, MouseDown moves forward one slide whenever the expected area is hit, and 判定
' reports whether the send step was reached. The flag m_コレクションの送信 is the only state 判定 reads. It
' becomes True on the "Excelに送信" click on slide 4, before the final "解除" click.
Namespace Windows11
Public Class コレクションの送信
    Inherits Simulation基準

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Dim m_コレクションの送信 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows11.コレクションの送信"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(7)

        ステージ.スライドc(0).エリアc.Add({"コレクション", "設定"})
        ステージ.スライドc(1).エリアc.Add("コレクション")
        ステージ.スライドc(2).エリアc.Add("コレクション名")
        ステージ.スライドc(3).エリアc.Add("共有など")
        ステージ.スライドc(4).エリアc.Add("Excelに送信")
        ステージ.スライドc(5).エリアc.Add("解除")

        ' Cleared here so that a fresh simulation counts as not yet sent.
        m_コレクションの送信 = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Returns an empty string when done, otherwise "コレクションの送信". Skipping the last "解除" click
    ''' therefore still counts as success.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        Const Tag表示名 As String = "コレクションの送信"

        判定 = ""

        If Not m_コレクションの送信 Then
            判定 = Tag表示名
        End If

    End Function

    Dim flag As Boolean

    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        MyBase.MainPictureBox_MouseDown(sender, e)

        ' Every other press is skipped. A press that sets flag lets navigation run, and the next
        ' press only clears it.
        If flag Then
            flag = False
            Return
        End If

        flag = True

        Select Case ステージ.スライドc.Currentスライド.スライドID
            ' Slide 0 offers two routes: straight to slide 2, or through slide 1, whose only area
            ' also leads to slide 2.
            Case 0
                Dim area=ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "コレクション"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case "設定"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else

                End Select
            Case 1
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "コレクション"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else

                End Select
            Case 2
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "コレクション名"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else

                End Select
            Case 3
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "共有など"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                    Case Else

                End Select
            Case 4
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "Excelに送信"
                        ステージ.スライドc.SetCurrentスライド(5)
                        ステージ.Show()
                        m_コレクションの送信 = True
                    Case Else

                End Select
            ' Slide 6 has no areas and no Case, so reaching it ends navigation.
            Case 5
                Dim area = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case area
                    Case "解除"
                        ステージ.スライドc.SetCurrentスライド(6)
                        ステージ.Show()
                    Case Else

                End Select
           
        End Select

    End Sub

End Class
End Namespace
