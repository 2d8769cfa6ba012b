<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CAL開始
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
        Me.pnlツールバー = New System.Windows.Forms.Panel()
        Me.llblCALログを表示する = New System.Windows.Forms.LinkLabel()
        Me.cmb直前CAT偏差値設定値 = New System.Windows.Forms.ComboBox()
        Me.ck直前CAT偏差値を指定する = New System.Windows.Forms.CheckBox()
        Me.btnGO = New System.Windows.Forms.Button()
        Me.btnFinish = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl正答確率低い = New System.Windows.Forms.Label()
        Me.lbl正答確率高い = New System.Windows.Forms.Label()
        Me.lbl目標正答確率指定値 = New System.Windows.Forms.Label()
        Me.TrackBar目標正答確率指定値 = New System.Windows.Forms.TrackBar()
        Me.ck目標正答確率を指定する = New System.Windows.Forms.CheckBox()
        Me.lblCAL情報 = New System.Windows.Forms.Label()
        Me.lblCAT情報 = New System.Windows.Forms.Label()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.lvCATログ = New System.Windows.Forms.ListView()
        Me.pnlツールバー.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.TrackBar目標正答確率指定値, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlツールバー
        '
        Me.pnlツールバー.Controls.Add(Me.llblCALログを表示する)
        Me.pnlツールバー.Controls.Add(Me.cmb直前CAT偏差値設定値)
        Me.pnlツールバー.Controls.Add(Me.ck直前CAT偏差値を指定する)
        Me.pnlツールバー.Controls.Add(Me.btnGO)
        Me.pnlツールバー.Controls.Add(Me.btnFinish)
        Me.pnlツールバー.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlツールバー.Location = New System.Drawing.Point(0, 395)
        Me.pnlツールバー.Name = "pnlツールバー"
        Me.pnlツールバー.Size = New System.Drawing.Size(644, 46)
        Me.pnlツールバー.TabIndex = 115
        '
        'llblCALログを表示する
        '
        Me.llblCALログを表示する.AutoSize = True
        Me.llblCALログを表示する.Location = New System.Drawing.Point(398, 13)
        Me.llblCALログを表示する.Name = "llblCALログを表示する"
        Me.llblCALログを表示する.Size = New System.Drawing.Size(97, 12)
        Me.llblCALログを表示する.TabIndex = 115
        Me.llblCALログを表示する.TabStop = True
        Me.llblCALログを表示する.Text = "CALログを表示する"
        '
        'cmb直前CAT偏差値設定値
        '
        Me.cmb直前CAT偏差値設定値.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb直前CAT偏差値設定値.FormattingEnabled = True
        Me.cmb直前CAT偏差値設定値.Items.AddRange(New Object() {"30", "35", "40", "45", "50", "55", "60", "65", "70", "75", "80", "85"})
        Me.cmb直前CAT偏差値設定値.Location = New System.Drawing.Point(309, 10)
        Me.cmb直前CAT偏差値設定値.Name = "cmb直前CAT偏差値設定値"
        Me.cmb直前CAT偏差値設定値.Size = New System.Drawing.Size(59, 20)
        Me.cmb直前CAT偏差値設定値.TabIndex = 114
        Me.cmb直前CAT偏差値設定値.Visible = False
        '
        'ck直前CAT偏差値を指定する
        '
        Me.ck直前CAT偏差値を指定する.AutoSize = True
        Me.ck直前CAT偏差値を指定する.Location = New System.Drawing.Point(168, 12)
        Me.ck直前CAT偏差値を指定する.Name = "ck直前CAT偏差値を指定する"
        Me.ck直前CAT偏差値を指定する.Size = New System.Drawing.Size(135, 16)
        Me.ck直前CAT偏差値を指定する.TabIndex = 113
        Me.ck直前CAT偏差値を指定する.Text = "CAT偏差値を指定する"
        Me.ck直前CAT偏差値を指定する.UseVisualStyleBackColor = True
        Me.ck直前CAT偏差値を指定する.Visible = False
        '
        'btnGO
        '
        Me.btnGO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGO.Location = New System.Drawing.Point(12, 3)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(72, 32)
        Me.btnGO.TabIndex = 111
        Me.btnGO.Text = "学習開始"
        Me.btnGO.UseVisualStyleBackColor = True
        '
        'btnFinish
        '
        Me.btnFinish.BackColor = System.Drawing.Color.White
        Me.btnFinish.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnFinish.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.btnFinish.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFinish.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnFinish.Location = New System.Drawing.Point(90, 3)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(72, 32)
        Me.btnFinish.TabIndex = 112
        Me.btnFinish.TabStop = False
        Me.btnFinish.Text = "閉じる"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbl正答確率低い)
        Me.Panel1.Controls.Add(Me.lbl正答確率高い)
        Me.Panel1.Controls.Add(Me.lbl目標正答確率指定値)
        Me.Panel1.Controls.Add(Me.TrackBar目標正答確率指定値)
        Me.Panel1.Controls.Add(Me.ck目標正答確率を指定する)
        Me.Panel1.Controls.Add(Me.lblCAL情報)
        Me.Panel1.Controls.Add(Me.lblCAT情報)
        Me.Panel1.Controls.Add(Me.lblタイトル)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(644, 215)
        Me.Panel1.TabIndex = 116
        '
        'lbl正答確率低い
        '
        Me.lbl正答確率低い.AutoSize = True
        Me.lbl正答確率低い.Enabled = False
        Me.lbl正答確率低い.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl正答確率低い.Location = New System.Drawing.Point(40, 157)
        Me.lbl正答確率低い.Name = "lbl正答確率低い"
        Me.lbl正答確率低い.Size = New System.Drawing.Size(122, 24)
        Me.lbl正答確率低い.TabIndex = 191
        Me.lbl正答確率低い.Text = "正答確率：低い" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "学習する問題数：少ない"
        '
        'lbl正答確率高い
        '
        Me.lbl正答確率高い.AutoSize = True
        Me.lbl正答確率高い.Enabled = False
        Me.lbl正答確率高い.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl正答確率高い.Location = New System.Drawing.Point(429, 157)
        Me.lbl正答確率高い.Name = "lbl正答確率高い"
        Me.lbl正答確率高い.Size = New System.Drawing.Size(112, 24)
        Me.lbl正答確率高い.TabIndex = 190
        Me.lbl正答確率高い.Text = "正答確率：高い" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "学習する問題数：多い"
        '
        'lbl目標正答確率指定値
        '
        Me.lbl目標正答確率指定値.AutoSize = True
        Me.lbl目標正答確率指定値.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lbl目標正答確率指定値.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl目標正答確率指定値.Location = New System.Drawing.Point(172, 128)
        Me.lbl目標正答確率指定値.Name = "lbl目標正答確率指定値"
        Me.lbl目標正答確率指定値.Size = New System.Drawing.Size(24, 16)
        Me.lbl目標正答確率指定値.TabIndex = 189
        Me.lbl目標正答確率指定値.Text = "0%"
        Me.lbl目標正答確率指定値.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrackBar目標正答確率指定値
        '
        Me.TrackBar目標正答確率指定値.Enabled = False
        Me.TrackBar目標正答確率指定値.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrackBar目標正答確率指定値.Location = New System.Drawing.Point(168, 157)
        Me.TrackBar目標正答確率指定値.Maximum = 95
        Me.TrackBar目標正答確率指定値.Minimum = 50
        Me.TrackBar目標正答確率指定値.Name = "TrackBar目標正答確率指定値"
        Me.TrackBar目標正答確率指定値.Size = New System.Drawing.Size(255, 45)
        Me.TrackBar目標正答確率指定値.SmallChange = 5
        Me.TrackBar目標正答確率指定値.TabIndex = 188
        Me.TrackBar目標正答確率指定値.TickFrequency = 5
        Me.TrackBar目標正答確率指定値.Value = 50
        '
        'ck目標正答確率を指定する
        '
        Me.ck目標正答確率を指定する.AutoSize = True
        Me.ck目標正答確率を指定する.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ck目標正答確率を指定する.Location = New System.Drawing.Point(18, 131)
        Me.ck目標正答確率を指定する.Name = "ck目標正答確率を指定する"
        Me.ck目標正答確率を指定する.Size = New System.Drawing.Size(148, 16)
        Me.ck目標正答確率を指定する.TabIndex = 187
        Me.ck目標正答確率を指定する.Text = "目標正答確率を指定する"
        Me.ck目標正答確率を指定する.UseVisualStyleBackColor = True
        '
        'lblCAL情報
        '
        Me.lblCAL情報.AutoSize = True
        Me.lblCAL情報.Location = New System.Drawing.Point(16, 72)
        Me.lblCAL情報.Name = "lblCAL情報"
        Me.lblCAL情報.Size = New System.Drawing.Size(224, 12)
        Me.lblCAL情報.TabIndex = 85
        Me.lblCAL情報.Text = "CAT偏差値に応じた問題セットが出題されます"
        '
        'lblCAT情報
        '
        Me.lblCAT情報.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.lblCAT情報.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCAT情報.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblCAT情報.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCAT情報.Location = New System.Drawing.Point(14, 90)
        Me.lblCAT情報.Name = "lblCAT情報"
        Me.lblCAT情報.Size = New System.Drawing.Size(480, 31)
        Me.lblCAT情報.TabIndex = 84
        Me.lblCAT情報.Text = "CAT偏差値：55.5" & Global.Microsoft.VisualBasic.ChrW(12288) & "実施日：2020.3.20"
        Me.lblCAT情報.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblタイトル
        '
        Me.lblタイトル.Font = New System.Drawing.Font("MS UI Gothic", 18.0!)
        Me.lblタイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblタイトル.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblタイトル.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblタイトル.Location = New System.Drawing.Point(12, 9)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Size = New System.Drawing.Size(560, 63)
        Me.lblタイトル.TabIndex = 83
        Me.lblタイトル.Text = "コンピュータ適応型ラーニング（CAL）" & Global.Microsoft.VisualBasic.ChrW(12288) & "Word"
        Me.lblタイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvCATログ
        '
        Me.lvCATログ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCATログ.FullRowSelect = True
        Me.lvCATログ.GridLines = True
        Me.lvCATログ.HideSelection = False
        Me.lvCATログ.Location = New System.Drawing.Point(0, 215)
        Me.lvCATログ.MultiSelect = False
        Me.lvCATログ.Name = "lvCATログ"
        Me.lvCATログ.Size = New System.Drawing.Size(644, 180)
        Me.lvCATログ.TabIndex = 117
        Me.lvCATログ.UseCompatibleStateImageBehavior = False
        Me.lvCATログ.View = System.Windows.Forms.View.Details
        '
        'frm_CAL開始
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 441)
        Me.Controls.Add(Me.lvCATログ)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlツールバー)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_CAL開始"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAL開始"
        Me.pnlツールバー.ResumeLayout(False)
        Me.pnlツールバー.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.TrackBar目標正答確率指定値, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlツールバー As System.Windows.Forms.Panel
    Friend WithEvents btnGO As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblタイトル As System.Windows.Forms.Label
    Friend WithEvents lblCAT情報 As System.Windows.Forms.Label
    Friend WithEvents lblCAL情報 As System.Windows.Forms.Label
    Friend WithEvents lvCATログ As System.Windows.Forms.ListView
    Friend WithEvents lbl正答確率低い As System.Windows.Forms.Label
    Friend WithEvents lbl正答確率高い As System.Windows.Forms.Label
    Friend WithEvents lbl目標正答確率指定値 As System.Windows.Forms.Label
    Friend WithEvents TrackBar目標正答確率指定値 As System.Windows.Forms.TrackBar
    Friend WithEvents ck目標正答確率を指定する As System.Windows.Forms.CheckBox
    Friend WithEvents cmb直前CAT偏差値設定値 As System.Windows.Forms.ComboBox
    Friend WithEvents ck直前CAT偏差値を指定する As System.Windows.Forms.CheckBox
    Friend WithEvents llblCALログを表示する As System.Windows.Forms.LinkLabel
End Class
