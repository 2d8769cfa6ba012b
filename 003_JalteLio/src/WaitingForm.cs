namespace JalteLio {
    /// <summary>
    /// Top-most dialog with one label, msg; the constructor only builds the designer layout.
    /// </summary>
    public partial class WaitingForm : System.Windows.Forms.Form {

        public WaitingForm() {
            // この呼び出しは Windows フォーム デザイナで必要です。
            InitializeComponent();
        }
    }
}
