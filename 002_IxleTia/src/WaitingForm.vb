''' <summary>
''' Wait dialog with an optional message; on load it sets the icon, centres itself horizontally and
''' sits 100 pixels above vertical centre, applying shared settings unless DalrorioSettings無効 is set
''' beforehand. Each timer tick shows the seconds elapsed before that tick, then adds the interval
''' and refocuses. Instance reuses one shared form, recreating it once disposed.
''' </summary>
Public Class WaitingForm
    Public Property DalrorioSettings無効 As Boolean = False
    Dim elapsedTime As Integer = 0
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Sub New(ByVal _msg As String)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        msg.Text = _msg
    End Sub
    Private Sub WaitingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IxleTia.Dalrorio.DalrorioIcon

        Me.Location = New Point(CInt((画面情報.幅 - Me.Width) / 2), CInt((画面情報.高さ - Me.Height) / 2 - 100))

        If DalrorioSettings無効 = False Then
            DalrorioSettings.AllControls設定(Me, Nothing, False)
        End If
    End Sub
    Private Shared m_instance As WaitingForm

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Text = CommonCode.GetResourceString("r161119121216154", "IxleTia.LocalizeResourceString") & "：" & (elapsedTime / 1000.0).ToString("F")
        elapsedTime = elapsedTime + Timer1.Interval
        Me.Focus()
    End Sub

    Public Shared ReadOnly Property Instance() As WaitingForm
        Get
            If m_instance Is Nothing OrElse m_instance.IsDisposed Then
                m_instance = New WaitingForm()
            End If

            Return m_instance
        End Get
    End Property

End Class
