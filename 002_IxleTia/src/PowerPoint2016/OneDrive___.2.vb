' Simulates a four-click path from slide 0 to slide 4 and reports whether it was completed. 初期設定
' gives each of slides 0 to 3 one named hit area. The MouseDown handler advances one slide for
' each matching click, and reaching slide 4 sets m_OneDriveを開く, which 判定 checks.
Namespace PowerPoint2016
Partial Public Class OneDriveを開く
    Inherits Simulation基準

    '引数に関するメンバ変数
#Region "引数に関するメンバ変数"
    Private m_OneDriveを開く As Boolean
#End Region

#Region "初期設定"
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "PowerPoint2016.OneDriveを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(5)
        ステージ.スライドc(0).エリアc.Add("ファイル")
        ステージ.スライドc(1).エリアc.Add("OneDrive")
        ステージ.スライドc(2).エリアc.Add("フォルダ")
        ステージ.スライドc(3).エリアc.Add("ファイル")

        'Argmentsの初期状態設定
        m_OneDriveを開く = False

        'スライドの初期状態設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
#End Region

#Region "シミュレート開始前処理 ： Setup ～ 対象ステージのShowMe()"
    Public Overrides Sub Setup(Argments As String)
    End Sub
#End Region

#Region "シミュレート終了時判定"
    ''' <summary>
    ''' Argments is ignored, and the result is "OneDriveを開く" while the path is unfinished and an
    ''' empty string once slide 4 has been reached.
    ''' </summary>
    Public Overrides Function 判定(Argments As String) As String
        If Not m_OneDriveを開く Then
            Return "OneDriveを開く"
        Else
            Return ""
        End If
    End Function
#End Region

#Region "クリック"
    Dim m_MouseDownCounter = 0
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' Only every other MouseDown is handled. Counter 0 becomes 1 and the event goes on, while
        ' counter 1 resets to 0 and the event returns before even the base handler runs.
        Select Case m_MouseDownCounter
            Case 0
                m_MouseDownCounter += 1
            Case Else
                m_MouseDownCounter = 0
                Exit Sub
        End Select

        Call MyBase.MainPictureBox_MouseDown(sender, e)

        ' Slide 4 has no case here and no areas, so once it is reached further clicks change
        ' nothing.
        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "OneDrive"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "フォルダ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        ' This is the only place the flag becomes True, and only 初期設定 resets it.
                        m_OneDriveを開く = True
                    Case Else
                End Select
        End Select
    End Sub
#End Region

End Class
End Namespace
