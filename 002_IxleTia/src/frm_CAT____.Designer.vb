<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CAT試験継続
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl試験について = New System.Windows.Forms.Label()
        Me.lbl試験区分名 = New System.Windows.Forms.Label()
        Me.lbl試験時間 = New System.Windows.Forms.Label()
        Me.pnl試験環境 = New System.Windows.Forms.Panel()
        Me.lbl問題数 = New System.Windows.Forms.Label()
        Me.btnGO = New System.Windows.Forms.Button()
        Me.lblCAT試験継続 = New System.Windows.Forms.Label()
        Me.pnlツールバー = New System.Windows.Forms.Panel()
        Me.pn試験開始 = New System.Windows.Forms.Panel()
        Me.pnl試験環境.SuspendLayout()
        Me.pnlツールバー.SuspendLayout()
        Me.pn試験開始.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl試験について
        '
        Me.lbl試験について.AutoSize = True
        Me.lbl試験について.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lbl試験について.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl試験について.Location = New System.Drawing.Point(14, 111)
        Me.lbl試験について.Name = "lbl試験について"
        Me.lbl試験について.Size = New System.Drawing.Size(486, 16)
        Me.lbl試験について.TabIndex = 5
        Me.lbl試験について.Text = "※試験時間、問題数に関わらず能力推定が完了すると試験が終了します。"
        '
        'lbl試験区分名
        '
        Me.lbl試験区分名.AutoSize = True
        Me.lbl試験区分名.Font = New System.Drawing.Font("MS UI Gothic", 20.0!)
        Me.lbl試験区分名.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl試験区分名.Location = New System.Drawing.Point(12, 12)
        Me.lbl試験区分名.Name = "lbl試験区分名"
        Me.lbl試験区分名.Size = New System.Drawing.Size(238, 27)
        Me.lbl試験区分名.TabIndex = 3
        Me.lbl試験区分名.Text = "スキルチェック 入門編"
        '
        'lbl試験時間
        '
        Me.lbl試験時間.AutoSize = True
        Me.lbl試験時間.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lbl試験時間.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl試験時間.Location = New System.Drawing.Point(14, 50)
        Me.lbl試験時間.Name = "lbl試験時間"
        Me.lbl試験時間.Size = New System.Drawing.Size(112, 16)
        Me.lbl試験時間.TabIndex = 1
        Me.lbl試験時間.Text = "試験時間：30分"
        '
        'pnl試験環境
        '
        Me.pnl試験環境.BackColor = System.Drawing.Color.White
        Me.pnl試験環境.Controls.Add(Me.lbl試験について)
        Me.pnl試験環境.Controls.Add(Me.lbl試験区分名)
        Me.pnl試験環境.Controls.Add(Me.lbl問題数)
        Me.pnl試験環境.Controls.Add(Me.lbl試験時間)
        Me.pnl試験環境.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl試験環境.Location = New System.Drawing.Point(0, 110)
        Me.pnl試験環境.Name = "pnl試験環境"
        Me.pnl試験環境.Size = New System.Drawing.Size(584, 285)
        Me.pnl試験環境.TabIndex = 115
        '
        'lbl問題数
        '
        Me.lbl問題数.AutoSize = True
        Me.lbl問題数.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lbl問題数.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl問題数.Location = New System.Drawing.Point(14, 81)
        Me.lbl問題数.Name = "lbl問題数"
        Me.lbl問題数.Size = New System.Drawing.Size(106, 16)
        Me.lbl問題数.TabIndex = 2
        Me.lbl問題数.Text = "問 題 数：10問"
        '
        'btnGO
        '
        Me.btnGO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGO.Location = New System.Drawing.Point(12, 3)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(72, 32)
        Me.btnGO.TabIndex = 111
        Me.btnGO.Text = "試験開始"
        Me.btnGO.UseVisualStyleBackColor = True
        '
        'lblCAT試験継続
        '
        Me.lblCAT試験継続.AutoSize = True
        Me.lblCAT試験継続.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblCAT試験継続.ForeColor = System.Drawing.Color.Navy
        Me.lblCAT試験継続.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCAT試験継続.Location = New System.Drawing.Point(12, 42)
        Me.lblCAT試験継続.Name = "lblCAT試験継続"
        Me.lblCAT試験継続.Size = New System.Drawing.Size(376, 27)
        Me.lblCAT試験継続.TabIndex = 104
        Me.lblCAT試験継続.Text = "PowerPointの試験を開始します"
        '
        'pnlツールバー
        '
        Me.pnlツールバー.Controls.Add(Me.btnGO)
        Me.pnlツールバー.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlツールバー.Location = New System.Drawing.Point(0, 395)
        Me.pnlツールバー.Name = "pnlツールバー"
        Me.pnlツールバー.Size = New System.Drawing.Size(584, 46)
        Me.pnlツールバー.TabIndex = 114
        '
        'pn試験開始
        '
        Me.pn試験開始.Controls.Add(Me.lblCAT試験継続)
        Me.pn試験開始.Dock = System.Windows.Forms.DockStyle.Top
        Me.pn試験開始.Location = New System.Drawing.Point(0, 0)
        Me.pn試験開始.Name = "pn試験開始"
        Me.pn試験開始.Size = New System.Drawing.Size(584, 110)
        Me.pn試験開始.TabIndex = 113
        '
        'frm_CAT試験継続
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 441)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnl試験環境)
        Me.Controls.Add(Me.pnlツールバー)
        Me.Controls.Add(Me.pn試験開始)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_CAT試験継続"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAT試験開始"
        Me.pnl試験環境.ResumeLayout(False)
        Me.pnl試験環境.PerformLayout()
        Me.pnlツールバー.ResumeLayout(False)
        Me.pn試験開始.ResumeLayout(False)
        Me.pn試験開始.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl試験について As System.Windows.Forms.Label
    Friend WithEvents lbl試験区分名 As System.Windows.Forms.Label
    Friend WithEvents lbl試験時間 As System.Windows.Forms.Label
    Friend WithEvents pnl試験環境 As System.Windows.Forms.Panel
    Friend WithEvents lbl問題数 As System.Windows.Forms.Label
    Friend WithEvents btnGO As System.Windows.Forms.Button
    Friend WithEvents lblCAT試験継続 As System.Windows.Forms.Label
    Friend WithEvents pnlツールバー As System.Windows.Forms.Panel
    Friend WithEvents pn試験開始 As System.Windows.Forms.Panel
End Class
