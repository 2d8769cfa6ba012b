''' <summary>
''' Dialog that shows rich text loaded through LoadFile and closes with OK, with Cancel, or with OK
''' after clearing the text.
''' </summary>
Public Class リッチテキストDisplay

    ''' <summary>
    ''' The stream type defaults to rich text, so plain text files need
    ''' RichTextBoxStreamType.PlainText.
    ''' </summary>
    Public Sub LoadFile(ByVal FileName As String, Optional Type As RichTextBoxStreamType = RichTextBoxStreamType.RichText)
        txtテキスト.LoadFile(FileName, Type)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub クリア_Button_Click(sender As Object, e As EventArgs) Handles クリア_Button.Click
        txtテキスト.Text = ""
        ' Clearing still returns OK, so the caller gets an accepted result with empty text.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub リッチテキストDisplay_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AllControls設定(Me, New Control() {txtテキスト}, False)
    End Sub
End Class
