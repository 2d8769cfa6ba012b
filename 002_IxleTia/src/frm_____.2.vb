''' <summary>
''' Shows text as a red shape. 文字列を表示する moves the form into the bottom-right corner, builds a
''' GraphicsPath from 表示文字列 in フォント名 at 文字サイス, and clips the form's Region to it so only the glyphs
''' show. Instance hands out one shared form and creates a new one once the previous is disposed.
''' After changing the properties, call 文字列を表示する again.
''' </summary>
Public Class frm_判定経過

#Region "初期値指定"
    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    Public Property 表示文字列 As String

    Public Property 文字サイス As Integer = 30
    Public Property フォント名 As String = "メイリオ"
    Private Sub frm_判定経過_Load(sender As Object, e As EventArgs) Handles Me.Load
        文字列を表示する()
    End Sub
#End Region

#Region "文字列を表示する"
    Public Sub 文字列を表示する()

        Dim gpath As New System.Drawing.Drawing2D.GraphicsPath()
        Dim x As Integer = IxleTia.画面情報.幅 - Me.Size.Width
        Dim y As Integer = IxleTia.画面情報.高さ - Me.Size.Height
        Me.Location = New System.Drawing.Point(x, y)
        Dim ff As New FontFamily(フォント名)
        ' Style 1 is bold, 文字サイス is the em height in path units, and the glyphs start at the
        ' form's top-left corner.
        gpath.AddString(表示文字列, ff, 1 _
        , 文字サイス, New Point(0, 0), StringFormat.GenericDefault)
        ff.Dispose()
        Me.Region = New Region(gpath)
        gpath.Dispose()
        Me.BackColor = Color.Red
    End Sub
#End Region

#Region " 単一インスタンス "
    Public Shared ReadOnly Property Instance() As frm_判定経過
        Get
            If m_instance Is Nothing OrElse m_instance.IsDisposed Then
                m_instance = New frm_判定経過()
            End If
            Return m_instance
        End Get
    End Property
    Private Shared m_instance As frm_判定経過

#End Region

End Class
