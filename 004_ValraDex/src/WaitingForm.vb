''' <summary>
''' Top-most dialog with one label, msg; the constructor only builds the designer layout.
''' </summary>
Public Class WaitingForm

    Public Sub New()
        MyBase.New()


        'この呼び出しは Windows フォーム デザイナで必要です。
        Call InitializeComponent()

    End Sub

End Class
