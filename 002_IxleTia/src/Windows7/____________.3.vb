' Drives a two-slide click simulation whose 判定 passes once アドレス帳に追加 has been clicked on slide 1.
' Slide 0's only area opens slide 1, and every choice on slide 1 returns to slide 0. Only the add
' choice sets the flag, and 判定 ignores its argument.
Imports System.Xml.Serialization

Namespace Windows7
''' <summary>
''' Windows7
''' </summary> 
Public Class 差出人をアドレス帳に追加
	Inherits Simulation基準

	''' <summary>
	''' Once True, it stays True even if slide 1 is reopened and cancelled, since only 初期設定 resets
	''' it.
	''' </summary>
	Private m_差出人をアドレス帳に追加 As Boolean

	Public Sub New()

		' この呼び出しはデザイナーで必要です。
		InitializeComponent()

		' InitializeComponent() 呼び出しの後で初期化を追加してください。
	End Sub

	''' <summary>
	''' 初期設定
	''' </summary>
	''' <remarks></remarks>
	Protected Overrides Sub 初期設定()
		m_Simulation基準ID = "Windows7.差出人をアドレス帳に追加"
		m_ArgmentsPattern判定 = ""
		m_ArgmentsPatternSetup = ""

		Me.ステージ.スライドc.Add(New スライド(0))
		Me.ステージ.スライドc.Add(New スライド(1))

		Me.ステージ.スライドc(0).エリアc.Add(New エリア("アドレス帳に追加", エリア.エリアState.オフ))

		' Both slides have an area named アドレス帳に追加. The click handler tells them apart by slide ID,
		' and only the slide 1 area sets the flag.
		Me.ステージ.スライドc(1).エリアc.Add(New エリア("アドレス帳に追加", エリア.エリアState.オフ))
		Me.ステージ.スライドc(1).エリアc.Add(New エリア("キャンセル", エリア.エリアState.オフ))
		Me.ステージ.スライドc(1).エリアc.Add(New エリア("閉じる", エリア.エリアState.オフ))

		m_差出人をアドレス帳に追加 = False

		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(Argments As String)
	End Sub

	Public Overrides Function 判定(Argments As String) As String
		If m_差出人をアドレス帳に追加 Then
			Return ""
		Else
			Return "差出人をアドレス帳に追加"
		End If

	End Function

	''' <summary>
	''' MainPictureBox MouseDown時の処理
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks>エリアを判定して、その結果により次の処理を行う</remarks>
	Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
		MyBase.MainPictureBox_MouseDown(sender, e)

		Select Case Me.ステージ.スライドc.Currentスライド.スライドID
			Case 0
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "アドレス帳に追加"
						Me.ステージ.スライドc.SetCurrentスライド(1)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
			Case 1
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "アドレス帳に追加"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
						m_差出人をアドレス帳に追加 = True
					Case "キャンセル"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case "閉じる"
						Me.ステージ.スライドc.SetCurrentスライド(0)
						Me.ステージ.Show()
					Case Else
						'なにもしない
				End Select
		End Select
	End Sub

End Class
End Namespace
