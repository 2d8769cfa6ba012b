Imports System.Data.SqlClient
Imports Microsoft.WindowsAzure
Imports Ionic.Zip

Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shadows rather than Overrides: only calls made through a frm_スタートメニュー reference reach this
    ''' version, while a call through a plain Form variable runs the base ShowDialog and gets the
    ''' standard DialogResult.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult区分
        ' The standard result from the base call is dropped. m_MyDialogResult has to be set by the
        ' form before it closes, and nothing here resets it, so reopening the same instance
        ' returns the earlier value if no new one is set.
        MyBase.ShowDialog()
        Return m_MyDialogResult
    End Function

End Class
