Partial Public Class frm_問題
    Inherits System.Windows.Forms.Form

    Public suspend As New Suspender    '一時停止ドキュメント

    ''' <summary>
    ''' Dalrorio.問題フォーム is assigned only after InitializeComponent, so code that reaches the form
    ''' through it finds the controls already created. Each new instance replaces the previous
    ''' reference.
    ''' </summary>
    Sub New()

        ' この呼び出しは、 Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Dalrorio.問題フォーム = Me
    End Sub

    ''' <summary>
    ''' This value is read once, when the form is built and before the constructor body runs. Later
    ''' changes to Dalrorio.判定機能拡張_判定間隔_秒 do not reach a form that already exists.
    ''' </summary>
    Public judgmentInterval As Integer = Dalrorio.判定機能拡張_判定間隔_秒
    Public judgmentCounter As Integer = 1

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Contained components are released only on an explicit Dispose, not from the finalizer.
        ' The base call runs in both cases.
        If disposing Then
            If (Not components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
