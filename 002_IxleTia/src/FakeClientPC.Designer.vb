<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FakeClientPC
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
        Me.ckFakeClientPC = New System.Windows.Forms.CheckBox()
        Me.cmbWindowsVersion = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbOfficeVersion = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ckOfficeInstalled = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbPCName = New System.Windows.Forms.ComboBox()
        Me.ckFakePCName = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'ckFakeClientPC
        '
        Me.ckFakeClientPC.AutoSize = True
        Me.ckFakeClientPC.Location = New System.Drawing.Point(7, 8)
        Me.ckFakeClientPC.Margin = New System.Windows.Forms.Padding(2)
        Me.ckFakeClientPC.Name = "ckFakeClientPC"
        Me.ckFakeClientPC.Size = New System.Drawing.Size(117, 16)
        Me.ckFakeClientPC.TabIndex = 0
        Me.ckFakeClientPC.Text = "疑似PCClient有効"
        Me.ckFakeClientPC.UseVisualStyleBackColor = True
        '
        'cmbWindowsVersion
        '
        Me.cmbWindowsVersion.FormattingEnabled = True
        Me.cmbWindowsVersion.Location = New System.Drawing.Point(111, 58)
        Me.cmbWindowsVersion.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWindowsVersion.Name = "cmbWindowsVersion"
        Me.cmbWindowsVersion.Size = New System.Drawing.Size(141, 20)
        Me.cmbWindowsVersion.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 61)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "WindowsVersion"
        '
        'cmbOfficeVersion
        '
        Me.cmbOfficeVersion.FormattingEnabled = True
        Me.cmbOfficeVersion.Location = New System.Drawing.Point(111, 83)
        Me.cmbOfficeVersion.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbOfficeVersion.Name = "cmbOfficeVersion"
        Me.cmbOfficeVersion.Size = New System.Drawing.Size(141, 20)
        Me.cmbOfficeVersion.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 86)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "OfficeVersion"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(7, 172)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(65, 28)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(76, 172)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 28)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ckOfficeInstalled
        '
        Me.ckOfficeInstalled.AutoSize = True
        Me.ckOfficeInstalled.Location = New System.Drawing.Point(7, 28)
        Me.ckOfficeInstalled.Margin = New System.Windows.Forms.Padding(2)
        Me.ckOfficeInstalled.Name = "ckOfficeInstalled"
        Me.ckOfficeInstalled.Size = New System.Drawing.Size(122, 16)
        Me.ckOfficeInstalled.TabIndex = 7
        Me.ckOfficeInstalled.Text = "Officeインストール済"
        Me.ckOfficeInstalled.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 145)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "PC名"
        '
        'cmbPCName
        '
        Me.cmbPCName.FormattingEnabled = True
        Me.cmbPCName.Items.AddRange(New Object() {"FakePC1", "FakePC2", "FakePC3"})
        Me.cmbPCName.Location = New System.Drawing.Point(111, 142)
        Me.cmbPCName.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbPCName.Name = "cmbPCName"
        Me.cmbPCName.Size = New System.Drawing.Size(141, 20)
        Me.cmbPCName.TabIndex = 9
        '
        'ckFakePCName
        '
        Me.ckFakePCName.AutoSize = True
        Me.ckFakePCName.Location = New System.Drawing.Point(7, 123)
        Me.ckFakePCName.Margin = New System.Windows.Forms.Padding(2)
        Me.ckFakePCName.Name = "ckFakePCName"
        Me.ckFakePCName.Size = New System.Drawing.Size(99, 16)
        Me.ckFakePCName.TabIndex = 10
        Me.ckFakePCName.Text = "疑似PC名有効"
        Me.ckFakePCName.UseVisualStyleBackColor = True
        '
        'FakeClientPC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(263, 211)
        Me.Controls.Add(Me.ckFakePCName)
        Me.Controls.Add(Me.cmbPCName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ckOfficeInstalled)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbOfficeVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbWindowsVersion)
        Me.Controls.Add(Me.ckFakeClientPC)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FakeClientPC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FakeClientPC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ckFakeClientPC As System.Windows.Forms.CheckBox
    Friend WithEvents cmbWindowsVersion As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbOfficeVersion As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ckOfficeInstalled As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbPCName As System.Windows.Forms.ComboBox
    Friend WithEvents ckFakePCName As System.Windows.Forms.CheckBox
End Class
