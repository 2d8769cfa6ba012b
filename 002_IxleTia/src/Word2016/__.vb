' Walks a user through printing via ファイル and 印刷 and checks that the copy count was set as
' requested. 初期設定 builds three slides, and MainPictureBox_MouseDown moves between them. The ctrl部数
' control is shown only on slide 2. Clicking 印刷 on slide 2 sets the print flag and returns to
' slide 0. 判定 checks that flag and compares ctrl部数 with the requested copy count.
Imports IxleTia.Common
Namespace Word2016
Public Class 印刷
    Inherits Simulation基準

    Private m_印刷 As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Word2016.印刷"
        ' The 判定 argument 部数 is declared optional, with a default of 1.
        m_ArgmentsPattern判定 = "Optional 部数 As Integer=1"
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(New スライド(0))
        ステージ.スライドc.Add(New スライド(1))
        ステージ.スライドc.Add(New スライド(2))
        ステージ.スライドc(0).エリアc.Add(New エリア("ファイル"))
        ステージ.スライドc(1).エリアc.Add(New エリア("ホーム"), New エリア("印刷"))
        ステージ.スライドc(2).エリアc.Add(New エリア("ホーム"), New エリア("印刷"))
        m_印刷 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    Private Sub アプリの検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        位置とサイズを自動調整するコントロール = New Windows.Forms.Control() {ctrl部数}
    End Sub

    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' Item 0 is the requested copy count, parsed as Decimal so it can be compared with the
        ' control's Value; for example, an argument of 3 passes only when ctrl部数 shows 3.
        Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

        ' Each element pairs a pass condition with its label, and Get判定文字列 builds the result from
        ' them.
        Return Get判定文字列(New 判定文字列要素() {New 判定文字列要素(m_印刷, "印刷"),
                                         New 判定文字列要素((ctrl部数.Value = Decimal.Parse(args.Item(0))), "部数")})
    End Function

    Dim flag As Boolean = False
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' The toggle runs after the base handler, so the base handler sees every call but only
        ' alternate calls move the slides.
        If flag = False Then flag = True Else flag = False : Exit Sub
        Dim スライドID As Integer
        スライドID = ステージ.スライドc.Currentスライド.スライドID
        Select Case スライドID
            Case 0
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    ' ホーム on slides 1 and 2 returns to the start slide; from slide 2 it also hides
                    ' the copies control.
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                        ctrl部数.Visible = True
                    Case Else
                End Select
            Case 2
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "ホーム"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ctrl部数.Visible = False
                    Case "印刷"
                        ステージ.スライドc.SetCurrentスライド(0)
                        ステージ.Show()
                        ' Printing returns to slide 0, so the user can go through the steps again
                        ' while the flag stays True.
                        m_印刷 = True
                        ctrl部数.Visible = False
                    Case Else
                End Select
        End Select
    End Sub

End Class
End Namespace
