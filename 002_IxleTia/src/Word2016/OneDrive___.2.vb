' Walks a user through opening a file from OneDrive by clicking named areas on a fixed sequence of
' slides: ファイル, OneDrive, フォルダ, then ファイル again. 初期設定 builds the slides and resets the completion
' flag. MainPictureBox_MouseDown advances one slide per correct click. 判定 reports OneDriveを開く
' until the last click reaches slide 4.
Imports IxleTia.Common
Namespace Word2016
Public Class OneDriveを開く
    Inherits Simulation基準

    Private m_OneDriveを開く As Boolean
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Word2016.OneDriveを開く"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        ステージ.スライドc.Add(5)
        ステージ.スライドc(0).エリアc.Add("ファイル")
        ステージ.スライドc(1).エリアc.Add("OneDrive")
        ステージ.スライドc(2).エリアc.Add("フォルダ")
        ステージ.スライドc(3).エリアc.Add("ファイル")

        m_OneDriveを開く = False

        ステージ.スライドc.SetCurrentスライド(0)

    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        If m_OneDriveを開く = True Then
            Return ""
        Else
            Return "OneDriveを開く"
        End If
    End Function

    Dim m_MouseDownCounter = 0
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        ' The counter toggles between 0 and 1, and every second call exits before even the base
        ' handler runs, so only alternate calls are processed.
        If m_MouseDownCounter = 0 Then
            m_MouseDownCounter += 1
        Else
            m_MouseDownCounter = 0
            Exit Sub
        End If

        MyBase.MainPictureBox_MouseDown(sender, e)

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
                    Case "OneDrive"
                        ステージ.スライドc.SetCurrentスライド(2)
                        ステージ.Show()
                    Case Else
                End Select
            Case 2
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "フォルダ"
                        ステージ.スライドc.SetCurrentスライド(3)
                        ステージ.Show()
                    Case Else
                End Select
            Case 3
                Dim areaName As String
                areaName = ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                Select Case areaName
                    Case "ファイル"
                        ステージ.スライドc.SetCurrentスライド(4)
                        ステージ.Show()
                        ' This is the only place the flag becomes True; slide 4 has no case below,
                        ' so further clicks are ignored.
                        Me.m_OneDriveを開く = True
                    Case Else
                End Select
        End Select

    End Sub

End Class
End Namespace
