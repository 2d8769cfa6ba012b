' Declares the controls and private state of a Windows Forms form, as a designer-marked partial
' class that inherits Form. Each control field is Friend WithEvents, so Handles clauses can attach
' event handlers to it, and assigning a new object to the field moves those handlers to it. The
' Charting import brings the chart types of System.Windows.Forms.DataVisualization into scope. The
' plain fields at the end hold three list-sorting comparers, an invoker setting and a list of
' periods that outside code can read or replace.
Imports System.Windows.Forms.DataVisualization.Charting
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CATログ分析ツール
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only
    ''' this class.
    ''' </summary>
    Friend WithEvents ckグラフのスケールを揃える As CheckBox
    Friend WithEvents menuCSV出力_CATログ As ToolStripMenuItem
    Friend WithEvents menuCSV出力_CAT詳細ログ As ToolStripMenuItem
    Friend WithEvents menuCSV出力_学習記録 As ToolStripMenuItem
    Friend WithEvents ckフィルタ条件_期間を指定する As CheckBox
    Friend WithEvents menu削除 As ToolStripMenuItem
    Friend WithEvents separator削除 As ToolStripSeparator
    Friend WithEvents menu削除_完全_取消 As ToolStripMenuItem
    Friend WithEvents btn最新のランキング As Button
    Friend WithEvents separatorUnivcoop As ToolStripSeparator
    Friend WithEvents menu大学生協スタッフ管理 As ToolStripMenuItem
    Friend WithEvents gp表示方法 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt上位表示_割合 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt上位表示_人数 As TextBox
    Friend WithEvents rb上位表示方法_割合 As RadioButton
    Friend WithEvents rb上位表示方法_人数 As RadioButton
    Friend WithEvents ck上位表示 As CheckBox
    Friend WithEvents btn期間_削除 As Button
    Friend WithEvents btn期間_追加 As Button
    Friend WithEvents フィルタ条件_期間 As ListBox
    Friend WithEvents menu統計量表示 As ToolStripMenuItem
    Friend WithEvents menuデータ表示 As ToolStripMenuItem
    Friend WithEvents menu統計量表示_能力値 As ToolStripMenuItem
    Friend WithEvents menu統計量表示_情報量 As ToolStripMenuItem
    Friend WithEvents menuアイテム分析 As ToolStripMenuItem
    Friend WithEvents btn既定値 As Button
    Friend WithEvents menu情報量分析 As ToolStripMenuItem
    Friend WithEvents menuOffice区分相関分析 As ToolStripMenuItem
    Friend WithEvents menu終了条件分析 As ToolStripMenuItem
    Friend WithEvents menuフィルタ条件をコピー As ToolStripMenuItem
    Friend WithEvents lblダウンロード期間 As Label
    Friend WithEvents lbl期間注記 As Label
    Friend WithEvents ckフィルタ条件_企業を対象外にする As CheckBox
    Friend WithEvents llbl複数コース名 As LinkLabel
    Friend WithEvents lblコース名 As Label
    Friend WithEvents タイトル As Label
    Friend WithEvents menuCATログモデルを比較編集 As ToolStripMenuItem
    Friend WithEvents separatorCATログモデル As ToolStripSeparator

    ''' <summary>
    ''' Three separate comparer fields keep each sort's state apart, and each one is Nothing until
    ''' it is assigned.
    ''' </summary>
    Private lvCATログItemSorter As ListViewItemComparer
    Private lvCAT詳細ログItemSorter As ListViewItemComparer
    Private lv学習記録ItemSorter As ListViewItemComparer
    Private m_Invoker As CATManager.Invoker区分
    ''' <summary>
    ''' This Public String array starts as Nothing, so any reader must handle Nothing until the
    ''' array is assigned.
    ''' </summary>
    Public フィルタ期間c As String()
End Class
