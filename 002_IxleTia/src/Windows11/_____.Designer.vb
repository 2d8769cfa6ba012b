Namespace Windows11
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 単語の登録
    Inherits Simulation基準

    'Overrides は、コンポーネント一覧をクリーンアップするために、dispose を上書きします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txt単語の登録 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt単語の登録 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt単語の登録
        '
        Me.txt単語の登録.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt単語の登録.Location = New System.Drawing.Point(287, 32)
        Me.txt単語の登録.Name = "txt単語の登録"
        Me.txt単語の登録.Size = New System.Drawing.Size(257, 34)
        Me.txt単語の登録.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 27)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "ここに入力してください→"
        '
        '単語の登録
        '
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt単語の登録)
        Me.Name = "単語の登録"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.txt単語の登録, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
