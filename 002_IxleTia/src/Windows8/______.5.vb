' Simulates opening a browser over two slides: a click on the "ブラウザ" area of slide 0 moves to
' slide 1 and records success, and a click on "閉じる" there returns to slide 0. 初期設定 must run first
' because it creates both slides and their hit areas, and 判定 reads the flag that the mouse handler
' sets.
Namespace Windows8
Public Class ブラウザ起動
    Inherits Simulation基準

    ''' <summary>
    ''' Completion flag; once True it is never reset by this class, so closing the browser
    ''' afterwards still counts as done.
    ''' </summary>
    Dim m_ブラウザが起動された As Boolean

#Region "set"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows8.ブラウザ起動"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))

        ステージ.スライドc(0).エリアc.Add(New エリア("ブラウザ", エリア.エリアState.オフ))

        ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

        m_ブラウザが起動された = False

        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub
#End Region
#Region "must"
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim 結果 As String

        ' An empty result means the task is done; otherwise the pending step's name is returned.
        If m_ブラウザが起動された Then
            結果 = ""
        Else
            結果 = "ブラウザの起動"
        End If

        Return 結果
    End Function
#End Region
#Region "event"
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ブラウザ"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()

                        m_ブラウザが起動された = True
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "閉じる"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                End Select
        End Select
    End Sub

#End Region
End Class
End Namespace
