Namespace Windows8
Partial Class Microsoftアカウントへの切り替え
    Inherits Simulation基準

    Friend WithEvents 年 As System.Windows.Forms.Panel
    Friend WithEvents c年 As System.Windows.Forms.ComboBox
    Friend WithEvents 月 As System.Windows.Forms.Panel
    Friend WithEvents c月 As System.Windows.Forms.ComboBox
    Friend WithEvents 日 As System.Windows.Forms.Panel
    Friend WithEvents c日 As System.Windows.Forms.ComboBox
    Friend WithEvents 男 As System.Windows.Forms.RadioButton
    Friend WithEvents 女 As System.Windows.Forms.RadioButton

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents pt1 As System.Windows.Forms.Panel
    Friend WithEvents pt2 As System.Windows.Forms.Panel
    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents pt3 As System.Windows.Forms.Panel
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents pt4 As System.Windows.Forms.Panel
    Friend WithEvents t4 As System.Windows.Forms.TextBox
    Friend WithEvents pt5 As System.Windows.Forms.Panel
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents pt6 As System.Windows.Forms.Panel
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents pc1 As System.Windows.Forms.Panel
    Friend WithEvents c1 As System.Windows.Forms.ComboBox

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.t1 = New System.Windows.Forms.TextBox()
        Me.pt1 = New System.Windows.Forms.Panel()
        Me.pt2 = New System.Windows.Forms.Panel()
        Me.t2 = New System.Windows.Forms.TextBox()
        Me.pt3 = New System.Windows.Forms.Panel()
        Me.t3 = New System.Windows.Forms.TextBox()
        Me.pt4 = New System.Windows.Forms.Panel()
        Me.t4 = New System.Windows.Forms.TextBox()
        Me.pt5 = New System.Windows.Forms.Panel()
        Me.t5 = New System.Windows.Forms.TextBox()
        Me.pt6 = New System.Windows.Forms.Panel()
        Me.t6 = New System.Windows.Forms.TextBox()
        Me.pc1 = New System.Windows.Forms.Panel()
        Me.c1 = New System.Windows.Forms.ComboBox()
        Me.年 = New System.Windows.Forms.Panel()
        Me.c年 = New System.Windows.Forms.ComboBox()
        Me.月 = New System.Windows.Forms.Panel()
        Me.c月 = New System.Windows.Forms.ComboBox()
        Me.日 = New System.Windows.Forms.Panel()
        Me.c日 = New System.Windows.Forms.ComboBox()
        Me.男 = New System.Windows.Forms.RadioButton()
        Me.女 = New System.Windows.Forms.RadioButton()
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pt1.SuspendLayout()
        Me.pt2.SuspendLayout()
        Me.pt3.SuspendLayout()
        Me.pt4.SuspendLayout()
        Me.pt5.SuspendLayout()
        Me.pt6.SuspendLayout()
        Me.pc1.SuspendLayout()
        Me.年.SuspendLayout()
        Me.月.SuspendLayout()
        Me.日.SuspendLayout()
        Me.SuspendLayout()
        '
        't1
        '
        Me.t1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.t1.Location = New System.Drawing.Point(9, 8)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(281, 16)
        Me.t1.TabIndex = 2
        '
        'pt1
        '
        Me.pt1.BackColor = System.Drawing.SystemColors.Control
        Me.pt1.Controls.Add(Me.t1)
        Me.pt1.Location = New System.Drawing.Point(331, 260)
        Me.pt1.Name = "pt1"
        Me.pt1.Size = New System.Drawing.Size(304, 32)
        Me.pt1.TabIndex = 3
        Me.pt1.Visible = False
        '
        'pt2
        '
        Me.pt2.BackColor = System.Drawing.SystemColors.Control
        Me.pt2.Controls.Add(Me.t2)
        Me.pt2.Location = New System.Drawing.Point(331, 362)
        Me.pt2.Name = "pt2"
        Me.pt2.Size = New System.Drawing.Size(304, 32)
        Me.pt2.TabIndex = 4
        Me.pt2.Visible = False
        '
        't2
        '
        Me.t2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.t2.Location = New System.Drawing.Point(9, 8)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(281, 16)
        Me.t2.TabIndex = 2
        '
        'pt3
        '
        Me.pt3.BackColor = System.Drawing.SystemColors.Control
        Me.pt3.Controls.Add(Me.t3)
        Me.pt3.Location = New System.Drawing.Point(331, 415)
        Me.pt3.Name = "pt3"
        Me.pt3.Size = New System.Drawing.Size(304, 32)
        Me.pt3.TabIndex = 5
        Me.pt3.Visible = False
        '
        't3
        '
        Me.t3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.t3.Location = New System.Drawing.Point(9, 8)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(281, 16)
        Me.t3.TabIndex = 2
        '
        'pt4
        '
        Me.pt4.BackColor = System.Drawing.SystemColors.Control
        Me.pt4.Controls.Add(Me.t4)
        Me.pt4.Location = New System.Drawing.Point(331, 453)
        Me.pt4.Name = "pt4"
        Me.pt4.Size = New System.Drawing.Size(304, 32)
        Me.pt4.TabIndex = 6
        Me.pt4.Visible = False
        '
        't4
        '
        Me.t4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.t4.Location = New System.Drawing.Point(9, 8)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(281, 16)
        Me.t4.TabIndex = 2
        '
        'pt5
        '
        Me.pt5.BackColor = System.Drawing.SystemColors.Control
        Me.pt5.Controls.Add(Me.t5)
        Me.pt5.Location = New System.Drawing.Point(331, 491)
        Me.pt5.Name = "pt5"
        Me.pt5.Size = New System.Drawing.Size(304, 32)
        Me.pt5.TabIndex = 7
        Me.pt5.Visible = False
        '
        't5
        '
        Me.t5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.t5.Location = New System.Drawing.Point(9, 8)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(281, 16)
        Me.t5.TabIndex = 2
        '
        'pt6
        '
        Me.pt6.BackColor = System.Drawing.SystemColors.Control
        Me.pt6.Controls.Add(Me.t6)
        Me.pt6.Location = New System.Drawing.Point(331, 529)
        Me.pt6.Name = "pt6"
        Me.pt6.Size = New System.Drawing.Size(304, 32)
        Me.pt6.TabIndex = 8
        Me.pt6.Visible = False
        '
        't6
        '
        Me.t6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.t6.Location = New System.Drawing.Point(9, 8)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(281, 16)
        Me.t6.TabIndex = 2
        '
        'pc1
        '
        Me.pc1.BackColor = System.Drawing.SystemColors.Control
        Me.pc1.Controls.Add(Me.c1)
        Me.pc1.Location = New System.Drawing.Point(331, 302)
        Me.pc1.Name = "pc1"
        Me.pc1.Size = New System.Drawing.Size(304, 32)
        Me.pc1.TabIndex = 9
        Me.pc1.Visible = False
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.c1.FormattingEnabled = True
        Me.c1.ItemHeight = 16
        Me.c1.Items.AddRange(New Object() {"母の出生地", "子供のころの親友", "初めて飼ったペットの名前", "好きな先生", "好きな歴史上人物", "祖父の職業"})
        Me.c1.Location = New System.Drawing.Point(0, 4)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(304, 24)
        Me.c1.TabIndex = 0
        '
        '年
        '
        Me.年.BackColor = System.Drawing.SystemColors.Control
        Me.年.Controls.Add(Me.c年)
        Me.年.Location = New System.Drawing.Point(331, 82)
        Me.年.Name = "年"
        Me.年.Size = New System.Drawing.Size(91, 32)
        Me.年.TabIndex = 10
        Me.年.Visible = False
        '
        'c年
        '
        Me.c年.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c年.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.c年.FormattingEnabled = True
        Me.c年.Location = New System.Drawing.Point(0, 4)
        Me.c年.Name = "c年"
        Me.c年.Size = New System.Drawing.Size(91, 24)
        Me.c年.TabIndex = 0
        '
        '月
        '
        Me.月.BackColor = System.Drawing.SystemColors.Control
        Me.月.Controls.Add(Me.c月)
        Me.月.Location = New System.Drawing.Point(442, 82)
        Me.月.Name = "月"
        Me.月.Size = New System.Drawing.Size(165, 32)
        Me.月.TabIndex = 11
        Me.月.Visible = False
        '
        'c月
        '
        Me.c月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c月.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.c月.FormattingEnabled = True
        Me.c月.Location = New System.Drawing.Point(0, 4)
        Me.c月.Name = "c月"
        Me.c月.Size = New System.Drawing.Size(165, 24)
        Me.c月.TabIndex = 0
        '
        '日
        '
        Me.日.BackColor = System.Drawing.SystemColors.Control
        Me.日.Controls.Add(Me.c日)
        Me.日.Location = New System.Drawing.Point(626, 82)
        Me.日.Name = "日"
        Me.日.Size = New System.Drawing.Size(91, 32)
        Me.日.TabIndex = 13
        Me.日.Visible = False
        '
        'c日
        '
        Me.c日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c日.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.c日.FormattingEnabled = True
        Me.c日.Location = New System.Drawing.Point(0, 4)
        Me.c日.Name = "c日"
        Me.c日.Size = New System.Drawing.Size(91, 24)
        Me.c日.TabIndex = 0
        '
        '男
        '
        Me.男.AutoSize = True
        Me.男.BackColor = System.Drawing.SystemColors.Control
        Me.男.Checked = True
        Me.男.Location = New System.Drawing.Point(339, 153)
        Me.男.Name = "男"
        Me.男.Size = New System.Drawing.Size(14, 13)
        Me.男.TabIndex = 14
        Me.男.TabStop = True
        Me.男.UseVisualStyleBackColor = False
        Me.男.Visible = False
        '
        '女
        '
        Me.女.AutoSize = True
        Me.女.BackColor = System.Drawing.SystemColors.Control
        Me.女.Location = New System.Drawing.Point(524, 153)
        Me.女.Name = "女"
        Me.女.Size = New System.Drawing.Size(14, 13)
        Me.女.TabIndex = 15
        Me.女.UseVisualStyleBackColor = False
        Me.女.Visible = False
        '
        'Microsoftアカウントへの切り替え
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(1016, 608)
        Me.Controls.Add(Me.女)
        Me.Controls.Add(Me.男)
        Me.Controls.Add(Me.日)
        Me.Controls.Add(Me.月)
        Me.Controls.Add(Me.年)
        Me.Controls.Add(Me.pc1)
        Me.Controls.Add(Me.pt6)
        Me.Controls.Add(Me.pt5)
        Me.Controls.Add(Me.pt4)
        Me.Controls.Add(Me.pt3)
        Me.Controls.Add(Me.pt2)
        Me.Controls.Add(Me.pt1)
        Me.Name = "Microsoftアカウントへの切り替え"
        Me.Controls.SetChildIndex(Me.MainPictureBox, 0)
        Me.Controls.SetChildIndex(Me.pt1, 0)
        Me.Controls.SetChildIndex(Me.pt2, 0)
        Me.Controls.SetChildIndex(Me.pt3, 0)
        Me.Controls.SetChildIndex(Me.pt4, 0)
        Me.Controls.SetChildIndex(Me.pt5, 0)
        Me.Controls.SetChildIndex(Me.pt6, 0)
        Me.Controls.SetChildIndex(Me.pc1, 0)
        Me.Controls.SetChildIndex(Me.年, 0)
        Me.Controls.SetChildIndex(Me.月, 0)
        Me.Controls.SetChildIndex(Me.日, 0)
        Me.Controls.SetChildIndex(Me.男, 0)
        Me.Controls.SetChildIndex(Me.女, 0)
        CType(Me.MainPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pt1.ResumeLayout(False)
        Me.pt1.PerformLayout()
        Me.pt2.ResumeLayout(False)
        Me.pt2.PerformLayout()
        Me.pt3.ResumeLayout(False)
        Me.pt3.PerformLayout()
        Me.pt4.ResumeLayout(False)
        Me.pt4.PerformLayout()
        Me.pt5.ResumeLayout(False)
        Me.pt5.PerformLayout()
        Me.pt6.ResumeLayout(False)
        Me.pt6.PerformLayout()
        Me.pc1.ResumeLayout(False)
        Me.年.ResumeLayout(False)
        Me.月.ResumeLayout(False)
        Me.日.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
