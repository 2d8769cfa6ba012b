''' <summary>
''' The base of every Windows and Office-screen simulation: a borderless form whose MainPictureBox shows the
''' current slide of ステージ. The subclass declares its slides and areas in 初期設定, moves through them in its
''' MainPictureBox handlers and judges in 判定. App構造 drives it through IApp操作.
''' </summary>
Public Class Simulation基準
    Inherits Form
    Implements IApp操作

    Protected m_Simulation基準ID As String
    Protected m_ArgmentsPattern判定 As String
    Protected m_ArgmentsPatternSetup As String
    Protected m_ArgmentsPatternRemove As String

    Friend WithEvents MainPictureBox As PictureBox
    ''' <summary>The rectangle スライドBuilder flashes over the slide (unscaled X,Y,W,H); Timer1 blinks it.</summary>
    Public エリア範囲 As Label
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Private m_点滅回数 As Integer

    Private ReadOnly m_ステージ As ステージ

    ''' <summary>
    ''' MainPictureBox exists before the subclass's InitializeComponent runs; the slides and areas exist as soon as the
    ''' form is built (App構造 lists the slides right after the factory), with the areas' rectangles taken from the
    ''' current question's 問題エリア data.
    ''' </summary>
    Public Sub New()
        MainPictureBox = New PictureBox With {.Name = "MainPictureBox", .Location = New Point(0, 0), .Size = New Size(1016, 608)}
        エリア範囲 = New Label With {.BackColor = Color.Red, .Visible = False}
        MainPictureBox.Controls.Add(エリア範囲)
        Controls.Add(MainPictureBox)
        Timer1 = New System.Windows.Forms.Timer With {.Interval = 200}
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        m_ステージ = New ステージ(MainPictureBox)
        初期設定()
        エリアの位置とサイズを設定()
    End Sub

    Public ReadOnly Property ステージ As ステージ
        Get
            Return m_ステージ
        End Get
    End Property

    ''' <summary>Controls (set in Load) whose position and size follow App倍率 once the form has loaded.</summary>
    Public Property 位置とサイズを自動調整するコントロール As Control()

    Protected Overridable Sub 初期設定()
    End Sub

    Public Overridable Sub Setup(ByVal Argments As String)
    End Sub

    Public Overridable Sub Remove(ByVal Argments As String)
    End Sub

    ''' <summary>"" is a pass; otherwise the unmet steps, one a line.</summary>
    Public Overridable Function 判定(ByVal Argments As String) As String
        Return ""
    End Function

    Private Sub エリアの位置とサイズを設定()
        For Each スライド As スライド In ステージ.スライドc
            Dim 問題スライド As 問題スライド = Dalrorio.問題c.現在の問題.問題スライドc.FindBy問題スライドID(スライド.スライドID)
            If 問題スライド Is Nothing Then Continue For
            For Each エリア As エリア In スライド.エリアc
                Dim 問題エリア As 問題エリア = 問題スライド.問題エリアc.FindBy問題エリアID(エリア.Name)
                If 問題エリア IsNot Nothing AndAlso 問題エリア.エリア <> "" Then
                    エリア.エリア設定(問題エリア.Location.X, 問題エリア.Location.Y, 問題エリア.Size.Width, 問題エリア.Size.Height)
                End If
            Next
        Next
    End Sub

#Region "MainPictureBox"
    Private m_測定開始 As Point

    ''' <summary>
    ''' Staff area measurement (unless エリア測定を無効にする): a press and release on the slide put the dragged
    ''' rectangle, unscaled, as "X,Y,W,H" on the clipboard for スライドBuilder's エリア設定.
    ''' </summary>
    Protected Overridable Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        If スタッフ専用 AndAlso Not エリア測定を無効にする Then m_測定開始 = New Point(CInt(e.X / App倍率), CInt(e.Y / App倍率))
    End Sub

    Private Sub MainPictureBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseUp
        If Not スタッフ専用 OrElse エリア測定を無効にする Then Exit Sub
        Dim 終点 As New Point(CInt(e.X / App倍率), CInt(e.Y / App倍率))
        Dim 範囲 As Rectangle = Rectangle.FromLTRB(Math.Min(m_測定開始.X, 終点.X), Math.Min(m_測定開始.Y, 終点.Y),
                                                  Math.Max(m_測定開始.X, 終点.X), Math.Max(m_測定開始.Y, 終点.Y))
        Try
            Clipboard.SetText(範囲.X & "," & 範囲.Y & "," & 範囲.Width & "," & 範囲.Height)
        Catch ex As Exception
        End Try
    End Sub

    Protected Overridable Sub MainPictureBox_Click(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseClick
    End Sub
#End Region

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        m_点滅回数 += 1
        エリア範囲.BringToFront()
        エリア範囲.Visible = Not エリア範囲.Visible
        If m_点滅回数 >= 6 Then
            Timer1.Enabled = False
            エリア範囲.Visible = False
            m_点滅回数 = 0
        End If
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        If 位置とサイズを自動調整するコントロール Is Nothing Then Exit Sub
        For Each コントロール As Control In 位置とサイズを自動調整するコントロール
            コントロール.Location = App倍率変換_Point(コントロール.Location)
            コントロール.Size = App倍率変換_Size(コントロール.Size)
        Next
    End Sub

#Region "IApp操作"
    Public Sub 前準備() Implements IApp操作.前準備
    End Sub

    Public Sub 問題表示準備() Implements IApp操作.問題表示準備
    End Sub

    ''' <summary>
    ''' Works out App倍率 (the slides are captured at 1024x615, or 1024x583 with the taskbar) so the slide fills the
    ''' space above the question form, unless シミュレーションサイズ自動調整を無効にする; then shows the form and its slide.
    ''' </summary>
    Public Sub 問題表示(ByVal 問題ファイル As String, ByVal 課題ファイル As String, ByVal 再起動する As Boolean, ByVal 正解を開く As Boolean) Implements IApp操作.問題表示
        Dim タスクバー表示 As Boolean = Dalrorio.問題c.現在の問題.タスクバーを表示
        If シミュレーションサイズ自動調整を無効にする Then
            App倍率 = 1.0R
        Else
            App倍率 = Math.Min(画面情報.幅 / 1024, GetAppの高さ(タスクバー表示, False) / If(タスクバー表示, 583, 615))
        End If
        倍率に合わせる(MainPictureBox)
        Show()
        ステージ.Show()
    End Sub

    ''' <summary>At an App倍率 other than 1 the slide is drawn scaled from the top left, as the areas are hit-tested.</summary>
    Friend Shared Sub 倍率に合わせる(ByVal MainPictureBox As PictureBox)
        If App倍率 = 1.0R OrElse MainPictureBox.Image Is Nothing Then Exit Sub
        MainPictureBox.SizeMode = PictureBoxSizeMode.StretchImage
        MainPictureBox.Size = App倍率変換_Size(MainPictureBox.Image.Size)
    End Sub

    Public Sub App配置(ByRef frm_問題 As Form, ByVal タスクバー表示 As Boolean, ByVal 問題文を最大化 As Boolean) Implements IApp操作.App配置
        Try
            API.タスクバーの表示非表示(タスクバー表示)
            App配置(0, 0, 画面情報.幅, GetAppの高さ(タスクバー表示, 問題文を最大化))
            Dalrorio.問題フォームを配置(タスクバー表示, 問題文を最大化)
        Catch ex As Exception
            Dalrorio.エラーを記録する(ex, "")
        End Try
    End Sub

    Public Sub App配置(ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer) Implements IApp操作.App配置
        Bounds = New Rectangle(X, Y, W, H)
    End Sub

    Public Sub Appアクティブ() Implements IApp操作.Appアクティブ
        Activate()
    End Sub

    Public Function ダイアログチェック() As String Implements IApp操作.ダイアログチェック
        Return ""
    End Function

    Public Sub 再起動() Implements IApp操作.再起動
    End Sub

    Public Sub 終了() Implements IApp操作.終了
        Timer1.Enabled = False
        Close()
    End Sub

    ''' <summary>No Office runs behind a simulation.</summary>
    Public Sub Office強制終了() Implements IApp操作.Office強制終了
    End Sub

    ' A simulation opens no file.
    Public Sub 現在開いているファイルをReosurceとして保存(ByVal ファイル名 As String) Implements IApp操作.現在開いているファイルをReosurceとして保存
    End Sub
    Public Sub 現在開いているファイルをReosurceCorrectとして保存(ByVal ファイル名 As String) Implements IApp操作.現在開いているファイルをReosurceCorrectとして保存
    End Sub
    Public Sub 現在開いているファイルを保存(ByVal ファイルパス As String) Implements IApp操作.現在開いているファイルを保存
    End Sub
    Public Sub 現在開いているファイルを上書き保存() Implements IApp操作.現在開いているファイルを上書き保存
    End Sub
    Public Sub 現在開いているファイルのプロパティを削除() Implements IApp操作.現在開いているファイルのプロパティを削除
    End Sub
#End Region

End Class

''' <summary>The click areas of one slide.</summary>
Public Class エリアc
    Inherits CollectionBase

    Public Sub Add(ByVal ParamArray エリアs() As エリア)
        For Each エリア As エリア In エリアs
            List.Add(エリア)
        Next
    End Sub

    ''' <summary>Adds an area (state オフ) for each name.</summary>
    Public Sub Add(ByVal ParamArray Names() As String)
        For Each Name As String In Names
            List.Add(New エリア(Name))
        Next
    End Sub

    Public Function FindByName(ByVal Name As String) As エリア
        For Each エリア As エリア In List
            If エリア.Name = Name Then Return エリア
        Next
        Return Nothing
    End Function
End Class
