Imports System.Net
Imports System.ComponentModel
''' <summary>
''' Downloads one blob into a temp file in the local folder as a modal dialog, showing progress.
''' Callers must read the final DialogResult: OK only on a successful download, Cancel on user
''' cancel or error.
''' </summary>
Public Class DownloadFileByWebClientAsync
    ''' <summary>
    ''' WithEvents lets the Handles clauses below receive progress and completion events from this
    ''' one client, which is disposed together with the form.
    ''' </summary>
    Private WithEvents downloadClient As New WebClient
    Private m_containerUrl As String
    Private m_blobFileName As String
    Private m_localFolder As String
    Private m_localFileName As String
    Public ReadOnly Property containerUrl As String
        Get
            Return m_containerUrl
        End Get
    End Property
    Public ReadOnly Property blobFileName As String
        Get
            Return m_blobFileName
        End Get
    End Property
    Public ReadOnly Property localFolder As String
        Get
            Return m_localFolder
        End Get
    End Property
    Public ReadOnly Property localFileName As String
        Get
            Return m_localFileName
        End Get
    End Property
    Public ReadOnly Property localFilePath As String
        Get
            Return localFolder + "\" + localFileName
        End Get
    End Property
    Public ReadOnly Property localTempFileName As String
        Get
            Dim localFileNameBase As String = System.IO.Path.GetFileNameWithoutExtension(localFilePath)
            Dim localFileExtension As String = System.IO.Path.GetExtension(localFilePath)
            ' The download goes to a sibling temp name that keeps the extension, e.g. folder C:\dl
            ' and file data.zip give the temp path C:\dl\data.temp.zip.
            Return localFileNameBase & ".temp" & localFileExtension
        End Get
    End Property
    Public ReadOnly Property localTempFilePath As String
        Get
            Return localFolder + "\" + localTempFileName
        End Get
    End Property
    ''' <summary>
    ''' Only stores the four values; nothing is downloaded until the form's Load event, so the
    ''' properties are already set when Load reads them.
    ''' </summary>
    Public Sub New(ByVal containerUrl As String, _
                   ByVal blobFileName As String, _
                   ByVal localFolder As String, _
                   ByVal localFileName As String)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        m_containerUrl = containerUrl
        m_blobFileName = blobFileName
        m_localFolder = localFolder
        m_localFileName = localFileName
    End Sub

    Private Sub DownloadFileByWebClientAsync_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        msg.Text = "ダウンロード中：" + localFileName
        Me.Text = "ダウンロード中"
        'ダウンロードは一時ファイルへ保存する
        Try
            ' DownloadFileAsync returns at once and the outcome arrives in DownloadFileCompleted;
            ' only errors raised while starting, such as a malformed URI built from container +
            ' "/" + blob, reach this Catch.
            downloadClient.DownloadFileAsync(New Uri(containerUrl + "/" + blobFileName), localTempFilePath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal)
            Me.DialogResult = DialogResult.Cancel
        End Try
    End Sub

    Private Sub DownloadFileByWebClientAsync_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        downloadClient.Dispose()
    End Sub

    Private Sub downloadClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles downloadClient.DownloadProgressChanged
        ' Progress is appended after the file name as a percentage, e.g. a ProgressPercentage of
        ' 42 shows "（42%）".
        msg.Text = "ダウンロード中：" + localFileName + "（" + CStr(e.ProgressPercentage) + "%）"
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' CancelAsync does not close the form; the pending download finishes with Cancelled set,
        ' and the completion handler then sets DialogResult to Cancel.
        downloadClient.CancelAsync()
    End Sub

    ''' <summary>
    ''' Setting DialogResult on a form shown with ShowDialog closes it, so each of the three
    ''' branches below ends the dialog.
    ''' </summary>
    Private Sub downloadClient_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles downloadClient.DownloadFileCompleted
        If e.Cancelled Then
            Me.DialogResult = DialogResult.Cancel
        ElseIf Not e.Error Is Nothing Then
            If e.Error.InnerException Is Nothing Then
                MsgBox(e.Error.Message, MsgBoxStyle.SystemModal)
            Else
                ' When the error wraps another exception, the inner message is added on a new line
                ' so the underlying cause is shown too.
                MsgBox(e.Error.Message + vbCrLf + e.Error.InnerException.Message, MsgBoxStyle.SystemModal)
            End If
            Me.DialogResult = DialogResult.Cancel
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
