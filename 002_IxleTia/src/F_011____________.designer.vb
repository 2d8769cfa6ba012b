<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps大学生協メインメニュー
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.タイトル = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCATログ分析ツール = New System.Windows.Forms.Button()
        Me.lblスタッフ管理 = New System.Windows.Forms.Label()
        Me.btnスタッフ管理 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCATサマリーツール = New System.Windows.Forms.Button()
        Me.btnCAT可視化ツール = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'タイトル
        '
        Me.タイトル.Dock = System.Windows.Forms.DockStyle.Top
        Me.タイトル.Font = New System.Drawing.Font("MS UI Gothic", 20.0!)
        Me.タイトル.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.タイトル.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.タイトル.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.タイトル.Location = New System.Drawing.Point(0, 0)
        Me.タイトル.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.タイトル.Name = "タイトル"
        Me.タイトル.Size = New System.Drawing.Size(394, 63)
        Me.タイトル.TabIndex = 84
        Me.タイトル.Text = "　大学生協メインメニュー"
        Me.タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnCATログ分析ツール)
        Me.Panel2.Controls.Add(Me.lblスタッフ管理)
        Me.Panel2.Controls.Add(Me.btnスタッフ管理)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btnCATサマリーツール)
        Me.Panel2.Controls.Add(Me.btnCAT可視化ツール)
        Me.Panel2.Controls.Add(Me.btn閉じる)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 63)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(394, 238)
        Me.Panel2.TabIndex = 85
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(159, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(195, 12)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "フィルタ機能を使って詳細に分析できます"
        '
        'btnCATログ分析ツール
        '
        Me.btnCATログ分析ツール.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCATログ分析ツール.Location = New System.Drawing.Point(12, 84)
        Me.btnCATログ分析ツール.Name = "btnCATログ分析ツール"
        Me.btnCATログ分析ツール.Size = New System.Drawing.Size(140, 30)
        Me.btnCATログ分析ツール.TabIndex = 13
        Me.btnCATログ分析ツール.Text = "CATログ分析ツール"
        Me.btnCATログ分析ツール.UseVisualStyleBackColor = True
        '
        'lblスタッフ管理
        '
        Me.lblスタッフ管理.AutoSize = True
        Me.lblスタッフ管理.Location = New System.Drawing.Point(159, 130)
        Me.lblスタッフ管理.Name = "lblスタッフ管理"
        Me.lblスタッフ管理.Size = New System.Drawing.Size(221, 12)
        Me.lblスタッフ管理.TabIndex = 12
        Me.lblスタッフ管理.Text = "大学生協スタッフの新規作成・更新ができます"
        '
        'btnスタッフ管理
        '
        Me.btnスタッフ管理.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnスタッフ管理.Location = New System.Drawing.Point(12, 120)
        Me.btnスタッフ管理.Name = "btnスタッフ管理"
        Me.btnスタッフ管理.Size = New System.Drawing.Size(140, 30)
        Me.btnスタッフ管理.TabIndex = 11
        Me.btnスタッフ管理.Text = "大学生協スタッフ管理"
        Me.btnスタッフ管理.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(159, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "地区全体の概要を確認できます"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(159, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "能力値の分布や成長性を可視化できます"
        '
        'btnCATサマリーツール
        '
        Me.btnCATサマリーツール.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCATサマリーツール.Location = New System.Drawing.Point(12, 48)
        Me.btnCATサマリーツール.Name = "btnCATサマリーツール"
        Me.btnCATサマリーツール.Size = New System.Drawing.Size(140, 30)
        Me.btnCATサマリーツール.TabIndex = 8
        Me.btnCATサマリーツール.Text = "CATサマリーツール"
        Me.btnCATサマリーツール.UseVisualStyleBackColor = True
        '
        'btnCAT可視化ツール
        '
        Me.btnCAT可視化ツール.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCAT可視化ツール.Location = New System.Drawing.Point(12, 12)
        Me.btnCAT可視化ツール.Name = "btnCAT可視化ツール"
        Me.btnCAT可視化ツール.Size = New System.Drawing.Size(140, 30)
        Me.btnCAT可視化ツール.TabIndex = 7
        Me.btnCAT可視化ツール.Text = "CAT可視化ツール"
        Me.btnCAT可視化ツール.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.Location = New System.Drawing.Point(12, 203)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(80, 23)
        Me.btn閉じる.TabIndex = 3
        Me.btn閉じる.Text = "閉じる"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'ps大学生協メインメニュー
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 301)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.タイトル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ps大学生協メインメニュー"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "大学生協メインメニュー"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn閉じる As System.Windows.Forms.Button
    Friend WithEvents lblスタッフ管理 As System.Windows.Forms.Label
    Friend WithEvents btnスタッフ管理 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCATサマリーツール As System.Windows.Forms.Button
    Friend WithEvents btnCAT可視化ツール As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCATログ分析ツール As System.Windows.Forms.Button
End Class
