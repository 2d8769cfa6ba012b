''' <summary>
''' Shows the incorrect-answer popup. The constructor places it 540 by 200 pixels in from the
''' bottom-right of the area given by 画面情報. Load plays the incorrect sound unless sound is off,
''' retitles the form when the current question is a related question, and applies the Batsu
''' colours.
''' </summary>
Public Class frm_不正解
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Location = New System.Drawing.Point(IxleTia.画面情報.幅 - 540, IxleTia.画面情報.高さ - 200)
    End Sub

    Private Sub frm_不正解_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Dalrorio.PersonalSettings.SoundOFF = False Then
            サウンド再生(GetPath(DalrorioPath.不正解wav, ""))
        End If


        ' For a related question, the title joins two localized resource strings with a full-width
        ' space, replacing the designer title.
        If Dalrorio.問題c.現在の問題.関連問題かどうか = True Then
            '親が不正解になった場合問題文にも表示させることにしました
            Me.Text = CommonCode.GetResourceString("r161118151145575", "IxleTia.LocalizeResourceString") + "　" + CommonCode.GetResourceString("r161118154904034", "IxleTia.LocalizeResourceString") '関連問題(不正解)
        End If

        picBatsu.Image = My.Resources.Batsu_W  '不正解バツ印
        Me.BackColor = DalrorioSettings.Batsu_BackColor
        Me.ForeColor = Color.White
        判定コメント.BackColor = DalrorioSettings.Batsu_BackColor
        判定コメント.ForeColor = DalrorioSettings.Batsu_ForeColor

    End Sub

End Class
