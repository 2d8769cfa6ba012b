' Simulates adding a second virtual desktop and then switching to it over four slides. The picture
' box is placed in a scrolling panel as in the task view simulation. Clicking 新しいデスクトップ on slide 1
' sets the first flag, clicking デスクトップ on slide 2 sets the second, and 判定 lists whichever steps
' remain.
Imports System.Windows.Forms
Namespace Windows10
Public Class マルチデスクトップ1
	Inherits IxleTia.Simulation基準

	''' <summary>
	''' Slide 2 is reached only after this flag is set, so the clicks can never make the shown flag
	''' True while this one is False.
	''' </summary>
	Private m_マルチデスクトップ追加 As Boolean 'ディクラレーション
	Private m_マルチデスクトップ表示 As Boolean 'ディクラレーション
	Friend WithEvents MainPanel As System.Windows.Forms.Panel

	Public Sub New()
		InitializeComponent()
		'■■■■■■■■■■■■■■■■■■■■■■
		'■画像サイズ変更
		Me.Controls.RemoveByKey("MainPictureBox")
		' The picture box grows to its image's size inside the 1024 by 615 scrolling panel below.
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
		Me.m_Simulation基準ID = "Windows10.マルチデスクトップ1"
		Me.m_ArgmentsPattern判定 = ""
		Me.m_ArgmentsPatternSetup = ""
		'スライドの設定
		Me.ステージ.スライドc.Add(4) '要素数を指定(スライドの数)
		Me.ステージ.スライドc(0).エリアc.Add("タスクビューボタン") 'エリアの設定(デフォルトの「エリア外」を使う)
		Me.ステージ.スライドc(1).エリアc.Add("新しいデスクトップ")
		Me.ステージ.スライドc(2).エリアc.Add("デスクトップ")
		'初期化
		Me.m_マルチデスクトップ追加 = False
		Me.m_マルチデスクトップ表示 = False
		Me.ステージ.スライドc.SetCurrentスライド(0)
	End Sub

	Public Overrides Sub Setup(ByVal Argments As String)

	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As String
		Dim i_ユーザー操作 As String = ""
		If Me.m_マルチデスクトップ追加 = False Then
			i_ユーザー操作 = "新しいデスクトップの追加"
		End If
		' A newline is added only when the first message is present. With neither step done, the
		' result is "新しいデスクトップの追加" & vbCrLf & "新しいデスクトップの表示". After adding only, it is the second
		' message with no leading newline, and after both it is an empty string.
		If Me.m_マルチデスクトップ表示 = False Then
			If i_ユーザー操作 <> "" Then
				i_ユーザー操作 &= vbCrLf
			End If
			i_ユーザー操作 &= "新しいデスクトップの表示"
		End If
		Return i_ユーザー操作
	End Function

	Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
		Call MyBase.MainPictureBox_MouseDown(sender, e)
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
					Case "新しいデスクトップ"
						Me.ステージ.スライドc.SetCurrentスライド(2)
						Me.m_マルチデスクトップ追加 = True
						Me.ステージ.Show()
					Case Else
				End Select
			Case 2
				Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
					Case "デスクトップ"
						Me.ステージ.スライドc.SetCurrentスライド(3)
						Me.m_マルチデスクトップ表示 = True
						Me.ステージ.Show()
					Case Else
				End Select
		End Select
	End Sub
End Class
End Namespace
