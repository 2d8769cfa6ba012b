' Simulates inserting a signature as a three-slide click-through. Clicking the 挿入 area on slide 0
' moves to slide 1. Clicking 署名 there moves to slide 2 and records completion in m_署名の挿入, which 判定
' then reports.
Namespace Windows7
Partial Public Class 署名の挿入

    ''' <summary>
    ''' Set to True only by the 署名 click on slide 1 and reset to False by 初期設定.
    ''' </summary>
    Private m_署名の挿入 As Boolean

    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "Windows7.署名の挿入"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))

        ステージ.スライドc(0).エリアc.Add(New エリア("挿入", エリア.エリアState.オフ))
        ステージ.スライドc(1).エリアc.Add(New エリア("署名", エリア.エリアState.オフ))

        ' Slides must be added before their area lists are filled, and the flag is cleared before
        ' slide 0 is made current, so each run starts unfinished.
        m_署名の挿入 = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)


        '処理なし

    End Sub

    ''' <summary>
    ''' Ignores its arguments. It returns an empty string once the signature step is done, otherwise
    ''' the name of the step still pending.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_署名の挿入 = True Then
            Return ""
        Else
            Return "署名の挿入"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown

        ' The base handler runs before the area lookup. Clicks outside the named areas fall into
        ' Case Else and leave the slide unchanged.
        MyBase.MainPictureBox_MouseDown(sender, e)

        Dim エリア名 As String

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "挿入"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                エリア名 = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case エリア名
                    Case "署名"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()

                        m_署名の挿入 = True
                    Case Else
                End Select
        End Select


    End Sub

End Class
End Namespace
