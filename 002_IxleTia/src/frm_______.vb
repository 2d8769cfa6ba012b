' Incorrect-answer popup with a down arrow, placed 540 by 200 pixels in from the bottom-right.
' Load sets the images and Batsu colours. It then starts a thread that plays the incorrect sound,
' waits 900 ms and plays the mastery-down sound, unless sound is off.
Imports System.Threading

''' <summary>不正解アイコンの後ろに下矢印が表示されて習熟度D相当のメッセージ</summary>
Public Class frm_不正解ダウン
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Location = New System.Drawing.Point(IxleTia.画面情報.幅 - 540, IxleTia.画面情報.高さ - 200)
    End Sub

    Private Sub frm_不正解_Load(sender As Object, e As EventArgs) Handles Me.Load
        picBatsu.Image = My.Resources.Batsu_W  '不正解バツ印
        picShita.Image = My.Resources.Shita_W  '↓矢印
        Me.BackColor = DalrorioSettings.Batsu_BackColor
        Me.ForeColor = Color.White
        判定コメント.BackColor = DalrorioSettings.Batsu_BackColor
        判定コメント.ForeColor = DalrorioSettings.Batsu_ForeColor
        ' Playing on a separate thread keeps the 900 ms sleep off the UI thread, so the form can
        ' still finish showing.
        Dim t As New Thread(AddressOf サウンド)
        t.Start()

    End Sub

    Private Sub サウンド()
        If Dalrorio.PersonalSettings.SoundOFF = False Then
            サウンド再生(GetPath(DalrorioPath.不正解wav, ""))
            Threading.Thread.Sleep(900)
            サウンド再生(GetPath(DalrorioPath.習熟度ダウンサウンド, ""))
        End If
    End Sub

End Class
