' Simulates closing a browser with two slides. A click on the 閉じる area of slide 0 shows slide 1
' and sets m_ブラウザ終了. 判定 returns an empty string once that flag is set and "ブラウザ終了" otherwise.
Namespace Windows7
	Public Class ブラウザ終了
		Inherits Simulation基準
		Private m_ブラウザ終了 As Boolean
		Public Sub New()
			InitializeComponent()
		End Sub
		Protected Overrides Sub 初期設定()
			m_Simulation基準ID = "Windows7.ブラウザ終了"
			m_ArgmentsPattern判定 = ""
			m_ArgmentsPatternSetup = ""

			ステージ.スライドc.Add(New スライド(0))
			ステージ.スライドc.Add(New スライド(1))

			ステージ.スライドc(0).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

			m_ブラウザ終了 = False

			ステージ.スライドc.SetCurrentスライド(0)
		End Sub
		Public Overrides Sub Setup(Argments As String)
		End Sub
		Public Overrides Function 判定(Argments As String) As String
			If m_ブラウザ終了 Then
				判定 = ""
			Else
				判定 = "ブラウザ終了"
			End If
		End Function
		Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
			MyBase.MainPictureBox_MouseDown(sender, e)
			Select Case ステージ.スライドc.Currentスライド.スライドID
				Case 0
					Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						' A single click is enough here; e.Clicks is not checked.
						Case "閉じる"
							ステージ.スライドc.SetCurrentスライド(1)
							ステージ.Show()

							Me.m_ブラウザ終了 = True
						Case Else
					End Select
				' Clicks on slide 1 are ignored, so the flag stays set once the browser has been
				' closed.
				Case Else
			End Select
		End Sub
	End Class
End Namespace
