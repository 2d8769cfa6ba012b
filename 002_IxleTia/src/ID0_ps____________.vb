' Declares the controls and form-level state of a Windows Forms window that works with the item
' bank, whose element types come from the DalrorioCloudService reference. The DesignerGenerated
' attribute marks this part as maintained by the Visual Studio forms designer. Controls are
' declared WithEvents so event handlers can attach to them through Handles clauses. The plain
' fields at the end hold data shared across the form's methods.
Imports IxleTia.DalrorioCloudService
Imports Microsoft.WindowsAzure.StorageClient
Imports System.Data.SqlClient
Imports System.Web
Imports System.Net.Mail
Imports System.ServiceModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ps研究開発_アイテムバンク
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container that the standard designer pattern uses to track components created with it, so
    ''' they are disposed along with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents menuCSVファイルに出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txt元アイテム As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two context menus are separate strips, one for item sets and one for their elements,
    ''' each owning the matching menu items below.
    ''' </summary>
    Friend WithEvents contextアイテムセット As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents contextアイテムセット要素 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuアイテムセット_新規 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアイテムセット_削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアイテムセット要素_追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアイテムセット要素_削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアイテムセット要素_インポート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuアイテムセット要素_エクスポート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents gp終了方法 As System.Windows.Forms.GroupBox
    Friend WithEvents ck収束値 As System.Windows.Forms.CheckBox
    Friend WithEvents ck項目数 As System.Windows.Forms.CheckBox
    Friend WithEvents rb正誤を指定 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ck開始能力値を指定 As System.Windows.Forms.CheckBox
    Friend WithEvents txt開始能力値 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt問題制限時間 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu問題制限時間アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu参照元問題IDをインポート As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Array fields declared without bounds start as Nothing, so any reader must check for Nothing
    ''' before indexing.
    ''' </summary>
    Dim m_問題() As DalrorioCloudService.問題
    Dim m_アイテムバンク() As DalrorioCloudService.アイテム
    ''' <summary>
    ''' Setting values are stored as text, so numeric settings must be parsed before use.
    ''' </summary>
    Dim CATSimulationSettings As Dictionary(Of String, String)
    ''' <summary>
    ''' Starts as Nothing until a list is created and assigned.
    ''' </summary>
    Dim recordResponseList As List(Of RecordResponse)
    Dim lvアイテムItemSorter As ListViewItemComparer
    Dim ib As ItemBank

End Class
