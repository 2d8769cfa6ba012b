namespace JalteLio {
    partial class WaitingForm {

        internal System.Windows.Forms.Label msg;

        // Windows フォーム デザイナで必要です。
        private System.ComponentModel.IContainer components = null;

        // フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
        protected override void Dispose(bool disposing) {
            if (disposing && components != null)
                components.Dispose();
            base.Dispose(disposing);
        }

        // Windows フォーム デザイナで必要です。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent() {
            this.msg = new System.Windows.Forms.Label();
            this.SuspendLayout();
            //
            // msg
            //
            this.msg.Font = new System.Drawing.Font("MS UI Gothic", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)128);
            this.msg.ForeColor = System.Drawing.Color.Navy;
            this.msg.Location = new System.Drawing.Point(-1, -2);
            this.msg.Name = "msg";
            this.msg.Size = new System.Drawing.Size(293, 60);
            this.msg.TabIndex = 0;
            this.msg.Text = "Please wait for a moment";
            this.msg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            //
            // WaitingForm
            //
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 12);
            this.BackColor = System.Drawing.Color.White;
            this.ClientSize = new System.Drawing.Size(292, 59);
            this.ControlBox = false;
            this.Controls.Add(this.msg);
            this.Font = new System.Drawing.Font("MS UI Gothic", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (byte)128);
            this.ForeColor = System.Drawing.Color.Black;
            this.Name = "WaitingForm";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Please wait for a moment";
            this.TopMost = true;
            this.ResumeLayout(false);
        }
    }
}
