' Three small windows give feedback on a correct answer, and they share one pattern. The
' constructor places the window near the bottom-right corner of the screen. Load then sets the
' mark image and the label colours from the proficiency of Dalrorio.問題c.現在の問題, and plays sounds
' unless PersonalSettings.SoundOFF is set. frm_正解 plays only the correct clip, on the UI thread.
' The two Up forms also show the Ue_W arrow and add a proficiency-up clip. Every Load reads the
' current question, so it must be set before any of these forms is shown.
Imports System.Windows.Forms

Public Class frm_正解
    Public Sub New()
        InitializeComponent()
        ' The position is an offset from the screen size that 画面情報 reports, so on a 1920×1080
        ' screen the top-left corner lands at (1380, 880).
        Me.Location = New Point(画面情報.幅 - 540, 画面情報.高さ - 200)
    End Sub
    Private Sub frm_正解_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not Dalrorio.PersonalSettings.SoundOFF Then
            サウンド再生(GetPath(DalrorioPath.正解wav, ""))
        End If

        If Dalrorio.問題c.現在の問題 IsNot Nothing Then
            ' For a related question, the title becomes two localized strings joined by a
            ' full-width space.
            If Dalrorio.問題c.現在の問題.関連問題かどうか Then Me.Text = GetResourceString("r161118151122654", "IxleTia.LocalizeResourceString") & "　" & GetResourceString("r161118154904034", "IxleTia.LocalizeResourceString")
        End If

        Me.picMaru.Image = Dalrorio.問題c.現在の問題.習熟度イメージ_Maru
        Me.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor
        Me.msg.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.msg.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor
        Me.正解コメント.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.正解コメント.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor

    End Sub
End Class


Public Class frm_正解アップ
    Public Sub New()
        InitializeComponent()
        Me.Location = New Point(画面情報.幅 - 540, 画面情報.高さ - 200)
    End Sub


    Private Sub frm_正解_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.picMaru.Image = Dalrorio.問題c.現在の問題.習熟度イメージ_Maru
        Me.picUe.Image = My.Resources.Resources.Ue_W
        Me.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor
        Me.msg.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.msg.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor
        Me.アップコメント.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.アップコメント.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor

        ' The sound runs on a separate thread so that the 900 ms pause between the two clips does
        ' not hold up the form while it loads.
        Dim スレッド As Threading.Thread = New Threading.Thread(
            New Threading.ThreadStart(
            AddressOf サウンド))
        スレッド.Start()

    End Sub
    Private Sub サウンド()
        If Not Dalrorio.PersonalSettings.SoundOFF Then
            サウンド再生(GetPath(DalrorioPath.正解wav, ""))
            ' This gap lets the correct clip play before the proficiency-up clip starts.
            Threading.Thread.Sleep(900)
            サウンド再生(GetPath(DalrorioPath.習熟度アップサウンド, ""))
        End If

    End Sub
End Class

Public Class frm_正解アップSpecial
    Public Sub New()
        InitializeComponent()
        Me.Location = New Point(画面情報.幅 - 540, 画面情報.高さ - 200)
    End Sub


    Private Sub frm_正解_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.picMaru.Image = Dalrorio.問題c.現在の問題.習熟度イメージ_Maru
        Me.picUe.Image = My.Resources.Resources.Ue_W
        Me.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor
        Me.msg.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.msg.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor
        Me.アップコメント.BackColor = Dalrorio.問題c.現在の問題.習熟度カラー_BackColor
        Me.アップコメント.ForeColor = Dalrorio.問題c.現在の問題.習熟度カラー_ForeColor

        Dim スレッド As Threading.Thread = New Threading.Thread(
            New Threading.ThreadStart(
            AddressOf サウンド))
        スレッド.Start()

    End Sub
    Private Sub サウンド()
        If Not Dalrorio.PersonalSettings.SoundOFF Then
            サウンド再生(GetPath(DalrorioPath.正解wav, ""))
            Threading.Thread.Sleep(900)
            サウンド再生(GetPath(DalrorioPath.習熟度アップサウンド, ""))
        End If

    End Sub
End Class
