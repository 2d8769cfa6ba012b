' Checks that the user types a given target address into txtアドレス and presses Enter. Setup must run
' after 初期設定: it parses both addresses and the box geometry from Argments, fills the box with the
' source address, and passes the geometry to Dalrorio.App倍率変換. On an exact match, the KeyDown
' handler hides the box, shows slide 1 and sets m_アドレスの指定 for 判定. The 戻る area on slide 1 restores
' the box and slide 0 but leaves the flag True.
Namespace WindowsVista
Public Class アドレスの指定

    Private m_リンク元アドレス As String
    Private m_リンク先アドレス As String

    Private m_アドレスの指定 As Boolean

    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.アドレスの指定"
        Me.m_ArgmentsPattern判定 = ""
        ' When X, Y, W and H are omitted, the box sits at 91,33 with size 628 by 23. Setup reads
        ' the parsed values by position in this order.
        Me.m_ArgmentsPatternSetup = "リンク元アドレス As String, リンク先アドレス As String, Optional X As Integer = 91, Optional Y As Integer = 33, Optional W As Integer = 628, Optional H As Integer = 23"

        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))

        Me.ステージ.スライドc(1).エリアc.Add(New エリア("戻る", エリア.エリアState.オフ))

        Me.m_アドレスの指定 = False

        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
        Dim 値 As System.Collections.ArrayList
        値 = (CommonCode.GetArgments(Argments, Me.m_ArgmentsPatternSetup))

        Me.m_リンク元アドレス = CStr(値.Item(0))
        Me.m_リンク先アドレス = CStr(値.Item(1))
        ' CInt throws if any of items 2 to 5 cannot be converted to an integer.
        Me.txtアドレス.Location = New System.Drawing.Point(CInt(値.Item(2)), CInt(値.Item(3)))
        Me.txtアドレス.Size = New System.Drawing.Size(CInt(値.Item(4)), CInt(値.Item(5)))
        Me.txtアドレス.Text = Me.m_リンク元アドレス

        Dalrorio.App倍率変換(Me.txtアドレス.Location, Me.txtアドレス.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        If Me.m_アドレスの指定 = True Then
            Return ""
        End If

        Return "アドレスの指定"
    End Function

    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)

        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "戻る"
                        ' Putting the source address back means the target must be typed again
                        ' from the original text.
                        Me.txtアドレス.Text = Me.m_リンク元アドレス
                        Me.txtアドレス.Visible = True
                        Me.ステージ.スライドc.SetCurrentスライド(0)
                        Me.ステージ.Show()
                    Case Else
                End Select
        End Select
    End Sub

    Private Sub txtアドレス_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtアドレス.KeyDown
        ' KeyValue 13 is the Enter key. Any text other than m_リンク先アドレス leaves the slide and the
        ' flag unchanged.
        If e.KeyValue = 13 Then
            If Me.txtアドレス.Text = Me.m_リンク先アドレス Then
                Me.txtアドレス.Visible = False
                Me.ステージ.スライドc.SetCurrentスライド(1)
                Me.ステージ.Show()
                Me.m_アドレスの指定 = True
            End If
        End If
    End Sub

End Class
End Namespace
