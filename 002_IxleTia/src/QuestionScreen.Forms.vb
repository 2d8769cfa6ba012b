Imports System.IO

''' <summary>
''' The explanation window of a question: its explanation files (Guide\&lt;科目ID&gt;.&lt;問題ID&gt;.*.&lt;見出&gt;.*)
''' listed by heading; a double-click or Enter opens one in the program its file type is registered to.
''' </summary>
Public Class frm_デモ解説
    Inherits Form

    Private ReadOnly m_解説見出 As ArrayList
    Private WithEvents lst見出 As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}

    Public Sub New(ByVal 表題 As String, ByVal 解説見出 As ArrayList)
        m_解説見出 = If(解説見出, New ArrayList)
        Text = 表題
        Size = New Size(360, 240)
        StartPosition = FormStartPosition.Manual
        Location = New Point(画面情報.幅 - Width, 画面情報.高さ - Height - 画面情報.タスクバーの高さ)
        Controls.Add(lst見出)
        For Each f As String In m_解説見出
            Dim s = Path.GetFileNameWithoutExtension(f).Split("."c)
            lst見出.Items.Add(If(s.Length > 3, s(3), Path.GetFileName(f)))
        Next
        If lst見出.Items.Count = 0 Then lst見出.Items.Add("この問題の解説はありません。")
    End Sub

    Private Sub 開く() Handles lst見出.DoubleClick
        If lst見出.SelectedIndex < 0 OrElse lst見出.SelectedIndex >= m_解説見出.Count Then Exit Sub
        Process.Start(CStr(m_解説見出(lst見出.SelectedIndex)))
    End Sub

    Private Sub lst見出_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lst見出.KeyDown
        If e.KeyCode = Keys.Enter Then 開く()
    End Sub
End Class

''' <summary>The finished-example viewer (one window): shows the example image of the question.</summary>
Public Class 完成例
    Inherits Form

    Private Shared m_instance As 完成例
    Private ReadOnly pic As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}

    Public Shared ReadOnly Property Instance As 完成例
        Get
            If m_instance Is Nothing OrElse m_instance.IsDisposed Then m_instance = New 完成例
            Return m_instance
        End Get
    End Property

    Private Sub New()
        Text = "完成例"
        TopMost = True
        Size = New Size(480, 360)
        Controls.Add(pic)
    End Sub

    Public Sub 表示する(ByVal ファイル As String)
        If ファイル = "" OrElse Not File.Exists(ファイル) Then
            閉じる()
            Exit Sub
        End If
        pic.Image?.Dispose()
        Using s As New FileStream(ファイル, FileMode.Open, FileAccess.Read)
            pic.Image = Image.FromStream(s)
        End Using
        Show()
    End Sub

    Public Sub 閉じる()
        If m_instance IsNot Nothing AndAlso Not m_instance.IsDisposed Then m_instance.Close()
    End Sub
End Class

''' <summary>
''' Pauses the study time while the learner is away: Suspend turns True when the mouse has not
''' moved for 休止秒 seconds; Moved is True while it moves (auto judging waits then).
''' </summary>
Public Class Suspender
    Public Property 休止秒 As Integer = 300
    Private WithEvents m_Timer As New System.Windows.Forms.Timer With {.Interval = 1000}
    Private m_位置 As Point
    Private m_静止秒 As Integer

    Public ReadOnly Property Suspend As Boolean
        Get
            Return m_静止秒 >= 休止秒
        End Get
    End Property

    Public Property Moved As Boolean

    Public Sub Start()
        m_位置 = Control.MousePosition
        m_静止秒 = 0
        m_Timer.Start()
    End Sub

    Private Sub m_Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_Timer.Tick
        Dim p As Point = Control.MousePosition
        Moved = p <> m_位置
        m_位置 = p
        m_静止秒 = If(Moved, 0, m_静止秒 + 1)
    End Sub
End Class

''' <summary>The how-to-study dialog: a guide picture (picご利用の手引き) and "do not show again" (ck表示しない).</summary>
Public Class ナレローへようこそ
    Inherits Form

    Public ReadOnly picご利用の手引き As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
    Public ReadOnly ck表示しない As New CheckBox With {.Text = "次回から表示しない", .AutoSize = True, .Location = New Point(8, 10)}

    Public Sub New(ByVal 表示しないを隠す As Boolean)
        Text = "DALRORIO"
        ClientSize = New Size(800, 600)
        StartPosition = FormStartPosition.CenterScreen
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Anchor = AnchorStyles.Top Or AnchorStyles.Right, .Location = New Point(712, 6)}
        ' As wide as the form from the start: the Right anchor keeps the button's distance to the panel's right edge.
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 38, .Width = ClientSize.Width}
        下.Controls.AddRange({ck表示しない, ok})
        Controls.Add(picご利用の手引き)
        Controls.Add(下)
        AcceptButton = ok
        ck表示しない.Visible = Not 表示しないを隠す
    End Sub
End Class
