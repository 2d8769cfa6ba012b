' Simulates opening a file across four slides. A click on スタート in slide 0 shows slide 1, and a
' click on ドキュメント in slide 1 shows slide 2. A double click on ファイル in slide 2 shows slide 3 and
' sets m_ファイルを開く. 判定 returns an empty string once that flag is set and "ファイルを開く" otherwise. Setup
' does nothing, so in this class only 初期設定 clears the flag.
Namespace Windows7
	Public Class ファイルを開く
		Inherits Simulation基準
		Private m_ファイルを開く As Boolean
		Public Sub New()
			InitializeComponent()
		End Sub
		Protected Overrides Sub 初期設定()
			m_Simulation基準ID = "Windows7.ファイルを開く"
			m_ArgmentsPattern判定 = ""
			m_ArgmentsPatternSetup = ""

			ステージ.スライドc.Add(New スライド(0))
			ステージ.スライドc.Add(New スライド(1))
			ステージ.スライドc.Add(New スライド(2))
			ステージ.スライドc.Add(New スライド(3))

			ステージ.スライドc(0).エリアc.Add(New エリア("スタート", エリア.エリアState.オフ))
			ステージ.スライドc(1).エリアc.Add(New エリア("ドキュメント", エリア.エリアState.オフ))
			ステージ.スライドc(2).エリアc.Add(New エリア("ファイル", エリア.エリアState.オフ))

			m_ファイルを開く = False

			ステージ.スライドc.SetCurrentスライド(0)
		End Sub
		Public Overrides Sub Setup(Argments As String)
		End Sub
		Public Overrides Function 判定(Argments As String) As String
			If m_ファイルを開く Then
				判定 = ""
			Else
				判定 = "ファイルを開く"
			End If
		End Function
		''' <summary>
		''' The base handler runs first. A click on any other area name, or on slide 3, leaves the
		''' current slide unchanged.
		''' </summary>
		Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As MouseEventArgs) Handles MainPictureBox.MouseDown
			MyBase.MainPictureBox_MouseDown(sender, e)
			Select Case ステージ.スライドc.Currentスライド.スライドID
				Case 0
					Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "スタート"
							ステージ.スライドc.SetCurrentスライド(1)
							ステージ.Show()
						Case Else
					End Select
				Case 1
					Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "ドキュメント"
							ステージ.スライドc.SetCurrentスライド(2)
							ステージ.Show()
						Case Else
					End Select
				Case 2
					Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
						Case "ファイル"
							' A single click on the file does nothing; only e.Clicks = 2 advances
							' to slide 3 and completes the exercise.
							If e.Clicks = 2 Then
								ステージ.スライドc.SetCurrentスライド(3)
								ステージ.Show()
								m_ファイルを開く = True
							End If
						Case Else
					End Select
			End Select
		End Sub
	End Class
End Namespace
