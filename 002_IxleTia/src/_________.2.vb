Imports IxleTia.DalrorioCloudService
Imports Microsoft.WindowsAzure.StorageClient
Imports Ionic.Zip
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class アップデートと同期
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when called from the finalizer, and other managed objects must
            ' not be touched then. components may be Nothing, hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents menu準自動アップデート_設定_取消 As System.Windows.Forms.ToolStripMenuItem

    Private lvアップデートItemSorter As ListViewItemComparer                       'アップデート一覧View用のソーターです。
    Private lv自動アップデートItemSorter As ListViewItemComparer                                 '自動アップデート一覧View用のソーターです。

    ''' <summary>
    ''' Declared with upper bound -1, so it starts as an empty array rather than Nothing. Its Length
    ''' is 0, and loops over it run zero times before any search fills it.
    ''' </summary>
    Public アップデートすべてc(-1) As アップデート                                      '条件を指定し検索された結果を保持する放り込みリストです。
    ''' <summary>
    ''' No size is given, so this stays Nothing until it is assigned. Check for Nothing before
    ''' reading Length or indexing.
    ''' </summary>
    Public アップデートc_ID() As Integer                                            'アップデートc() のID　と　アップデートv() のID　　を関連づける放り込みインデックスリストです。
    ''' <summary>
    ''' Like アップデートc_ID, this is Nothing until it is assigned.
    ''' </summary>
    Public 自動アップデートc_ID() As Integer                                        '自動アップデートc() のID　と　自動アップデートv() のID　　を関連づける放り込みインデックスリストです。
    ''' <summary>
    ''' This is also Nothing until it is assigned.
    ''' </summary>
    Public 自動アップデートすべてc_ID() As Integer

    ''' <summary>
    ''' This starts empty and is never Nothing here, so it can be filled or counted at once.
    ''' </summary>
    Private BlobList As New List(Of CloudBlockBlob)                                 'ストレージコンテナに保持されたBlob(所謂ファイルリスト)です。

    ''' <summary>
    ''' The WithEvents controls are Nothing until InitializeComponent runs, so any code that touches
    ''' them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
