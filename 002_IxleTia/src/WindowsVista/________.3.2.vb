' Simulates opening a favorite: a click on お気に入り on slide 0 shows slide 1, and a click on ページ
' there shows slide 2 and sets m_お気に入りを開く. 判定 turns that flag into its result, an empty string
' when done and the task name otherwise. Slide 2 has no areas and no case in the mouse handler, so
' it is the end state.
Namespace WindowsVista
Public Class お気に入りを開く
    Inherits Simulation基準

    Private m_お気に入りを開く As Boolean


    Protected Overrides Sub 初期設定()

        m_Simulation基準ID = "WindowsVista.お気に入りを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("お気に入り", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("ページ", エリア.エリアState.オフ))

        m_お気に入りを開く = False
        Me.ステージ.スライドc.SetCurrentスライド(0)

    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)

    End Sub

    ''' <summary>
    ''' Argments is ignored; the answer depends only on whether the ページ click has happened since
    ''' 初期設定.
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As String

        If m_お気に入りを開く Then
            Return ""
        Else
            Return "お気に入りを開く"
        End If

    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "お気に入り"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ページ"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        m_お気に入りを開く = True
                    Case Else
                End Select
        End Select
    End Sub

End Class
End Namespace
