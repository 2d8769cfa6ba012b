' Form that runs InitializeComponent in both constructors, keeps a Boolean passed to the public
' one, and on explicit disposal releases the designer's component container before the base form.
Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being Private, code outside this class must use the Boolean overload.
    ''' </summary>
    Private Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Public Sub New(ByVal イントロダクション非表示 As Boolean)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.m_イントロダクション非表示 = イントロダクション非表示
    End Sub

    'Form は、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on explicit Dispose, not during finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents contextツール As System.Windows.Forms.ContextMenuStrip
    Public WithEvents contextヘルプ As System.Windows.Forms.ContextMenuStrip

End Class
