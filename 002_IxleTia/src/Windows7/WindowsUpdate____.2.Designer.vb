Namespace Windows7
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class WindowsUpdate自動更新
        Inherits Simulation基準

        'コンポーネント デザイナで必要です。
        Private components As System.ComponentModel.IContainer

        'メモ: 以下のプロシージャは、Windows コンポーネント デザイナで必要です。
        'Windows コンポーネント デザイナを使用して変更できます。  
        'コンポーネント デザイナを使用して変更しないでください。
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        End Sub
        Friend WithEvents r更新自動 As System.Windows.Forms.RadioButton
        Friend WithEvents rダウンロードのみ As System.Windows.Forms.RadioButton
        Friend WithEvents r更新確認のみ As System.Windows.Forms.RadioButton
        Friend WithEvents r更新確認しない As System.Windows.Forms.RadioButton
        Friend WithEvents cmb期間 As System.Windows.Forms.ComboBox
        Friend WithEvents cmb時刻 As System.Windows.Forms.ComboBox

        'Windows フォーム デザイナで必要です。
        'Windows フォーム デザイナを使用して変更できます。  
        'コード エディタを使って変更しないでください。
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WindowsUpdate自動更新))
            Me.r更新自動 = New System.Windows.Forms.RadioButton()
            Me.rダウンロードのみ = New System.Windows.Forms.RadioButton()
            Me.r更新確認のみ = New System.Windows.Forms.RadioButton()
            Me.r更新確認しない = New System.Windows.Forms.RadioButton()
            Me.cmb期間 = New System.Windows.Forms.ComboBox()
            Me.cmb時刻 = New System.Windows.Forms.ComboBox()
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'MainPictureBox
            '
            Me.MainPictureBox.Image = CType(resources.GetObject("MainPictureBox.Image"), System.Drawing.Image)
            '
            'r更新自動
            '
            Me.r更新自動.AutoSize = True
            Me.r更新自動.BackColor = System.Drawing.Color.White
            Me.r更新自動.Font = New System.Drawing.Font("メイリオ", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.r更新自動.Location = New System.Drawing.Point(245, 248)
            Me.r更新自動.Name = "r更新自動"
            Me.r更新自動.Size = New System.Drawing.Size(364, 25)
            Me.r更新自動.TabIndex = 2
            Me.r更新自動.Text = "更新プログラムを自動的にインストールする（推奨）"
            Me.r更新自動.UseVisualStyleBackColor = False
            Me.r更新自動.Visible = False
            '
            'rダウンロードのみ
            '
            Me.rダウンロードのみ.AutoSize = True
            Me.rダウンロードのみ.BackColor = System.Drawing.Color.White
            Me.rダウンロードのみ.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.rダウンロードのみ.Location = New System.Drawing.Point(245, 333)
            Me.rダウンロードのみ.Name = "rダウンロードのみ"
            Me.rダウンロードのみ.Size = New System.Drawing.Size(470, 22)
            Me.rダウンロードのみ.TabIndex = 3
            Me.rダウンロードのみ.Text = "更新プログラムをダウンロードするが、インストールを行うかは選択する            "
            Me.rダウンロードのみ.UseVisualStyleBackColor = False
            Me.rダウンロードのみ.Visible = False
            '
            'r更新確認のみ
            '
            Me.r更新確認のみ.AutoSize = True
            Me.r更新確認のみ.BackColor = System.Drawing.Color.White
            Me.r更新確認のみ.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.r更新確認のみ.Location = New System.Drawing.Point(245, 371)
            Me.r更新確認のみ.Name = "r更新確認のみ"
            Me.r更新確認のみ.Size = New System.Drawing.Size(542, 22)
            Me.r更新確認のみ.TabIndex = 4
            Me.r更新確認のみ.Text = "更新プログラムを確認するが、ダウンロードとインストールを行うかどうかは選択する            "
            Me.r更新確認のみ.UseVisualStyleBackColor = False
            Me.r更新確認のみ.Visible = False
            '
            'r更新確認しない
            '
            Me.r更新確認しない.AutoSize = True
            Me.r更新確認しない.BackColor = System.Drawing.Color.White
            Me.r更新確認しない.Checked = True
            Me.r更新確認しない.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.r更新確認しない.Location = New System.Drawing.Point(245, 409)
            Me.r更新確認しない.Name = "r更新確認しない"
            Me.r更新確認しない.Size = New System.Drawing.Size(294, 22)
            Me.r更新確認しない.TabIndex = 5
            Me.r更新確認しない.TabStop = True
            Me.r更新確認しない.Text = "更新プログラムを確認しない（推奨されません） "
            Me.r更新確認しない.UseVisualStyleBackColor = False
            Me.r更新確認しない.Visible = False
            '
            'cmb期間
            '
            Me.cmb期間.Enabled = False
            Me.cmb期間.Font = New System.Drawing.Font("メイリオ", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.cmb期間.FormattingEnabled = True
            Me.cmb期間.Items.AddRange(New Object() {"毎日", "毎週日曜", "毎週月曜", "毎週火曜", "毎週水曜", "毎週木曜", "毎週金曜", "毎週土曜"})
            Me.cmb期間.Location = New System.Drawing.Point(263, 293)
            Me.cmb期間.Name = "cmb期間"
            Me.cmb期間.Size = New System.Drawing.Size(87, 28)
            Me.cmb期間.TabIndex = 6
            Me.cmb期間.Text = "毎週日曜"
            Me.cmb期間.Visible = False
            '
            'cmb時刻
            '
            Me.cmb時刻.Enabled = False
            Me.cmb時刻.Font = New System.Drawing.Font("メイリオ", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.cmb時刻.FormattingEnabled = True
            Me.cmb時刻.Items.AddRange(New Object() {"0:00", "1:00", "2:00", "3:00", "4:00", "5:00", "6:00", "7:00", "8:00", "9:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00"})
            Me.cmb時刻.Location = New System.Drawing.Point(380, 293)
            Me.cmb時刻.Name = "cmb時刻"
            Me.cmb時刻.Size = New System.Drawing.Size(76, 28)
            Me.cmb時刻.TabIndex = 7
            Me.cmb時刻.Tag = ""
            Me.cmb時刻.Text = "0:00"
            Me.cmb時刻.Visible = False
            '
            'WindowsUpdate自動更新
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
            Me.ClientSize = New System.Drawing.Size(1016, 608)
            Me.Controls.Add(Me.cmb時刻)
            Me.Controls.Add(Me.cmb期間)
            Me.Controls.Add(Me.r更新確認しない)
            Me.Controls.Add(Me.r更新確認のみ)
            Me.Controls.Add(Me.rダウンロードのみ)
            Me.Controls.Add(Me.r更新自動)
            Me.Name = "WindowsUpdate自動更新"
            Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
            Me.Controls.SetChildIndex(Me.r更新自動, 0)
            Me.Controls.SetChildIndex(Me.rダウンロードのみ, 0)
            Me.Controls.SetChildIndex(Me.r更新確認のみ, 0)
            Me.Controls.SetChildIndex(Me.r更新確認しない, 0)
            Me.Controls.SetChildIndex(Me.cmb期間, 0)
            Me.Controls.SetChildIndex(Me.cmb時刻, 0)
            CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

    End Class
End Namespace
