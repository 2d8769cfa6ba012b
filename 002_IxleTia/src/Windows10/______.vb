' Simulates opening task view in two clicks: 初期設定 builds three slides, the MouseDown handler moves
' one slide forward per click on the named area, and 判定 reports "タスクビュー" as still to do until the
' click that reaches the last slide sets m_タスクビュー.
Imports System.Windows.Forms
Namespace Windows10
Public Class タスクビュー
	Inherits IxleTia.Simulation基準

	''' <summary>
	''' Becomes True only when the アプリ area on slide 1 is clicked, after which 判定 returns an empty
	''' string.
	''' </summary>
	Private m_タスクビュー As Boolean
	Friend WithEvents MainPanel As System.Windows.Forms.Panel

	Public Sub New()
		InitializeComponent()
		'■■■■■■■■■■■■■■■■■■■■■■
		'■画像サイズ変更
		Me.Controls.RemoveByKey("MainPictureBox")
		' AutoSize lets the picture box take its image's own size, and the 1024 by 615 AutoScroll
		' panel it is moved into shows scroll bars when the image is larger.
		Me.MainPictureBox.SizeMode = PictureBoxSizeMode.AutoSize
		Me.MainPanel = New Panel With {
			.AutoScroll = True,
			.Location = New System.Drawing.Point(0, 0),
			.Name = "MainPanel",
			.Size = New System.Drawing.Size(1024, 615)
		}
		Me.MainPanel.Controls.Add(Me.MainPictureBox)
		Me.Controls.Add(Me.MainPanel)
		'■■■■■■■■■■■■■■■■■■■■■■
	End Sub

	Protected Overrides Sub 初期設定()
		Me.m_Simulation基準ID = "Windows10.タスクビュー"
		Me.m_ArgmentsPattern判定 = ""
		Me.m_ArgmentsPatternSetup = ""
		'スライドの設定
		Me.ステージ.スライドc.Add(3) '要素数を指定(スライドの数)
		Me.ステージ.スライドc(0).エリアc.Add("タスクビューボタン") 'エリアの設定(デフォルトの「エリア外」を使う)
		Me.ステージ.スライドc(1).エリアc.Add("アプリ")
		'初期化
		Me.m_タスクビュー = False
		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(ByVal Argments As String)

	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As String
		If Me.m_タスクビュー Then
			Return ""
		Else
			Return "タスクビュー"
		End If
	End Function

	Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
		Call MyBase.MainPictureBox_MouseDown(sender, e)
		' Slide 2 has no case, so clicks there change nothing, and on slides 0 and 1 a click
		' outside the named area falls to the empty Case Else.
		Select Case Me.ステージ.スライドc.Currentスライド.スライドID
			Case 0
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "タスクビューボタン"
						Me.ステージ.スライドc.SetCurrentスライド(1)
						Me.ステージ.Show()
					Case Else
				End Select
			Case 1
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "アプリ"
						Me.ステージ.スライドc.SetCurrentスライド(2)
						Me.m_タスクビュー = True
						Me.ステージ.Show()
					Case Else
				End Select
		End Select
	End Sub
End Class
End Namespace
