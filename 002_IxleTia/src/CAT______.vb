' Partial Windows Forms class holding the designer's declarations for a charting and data-viewing
' form. It declares radio buttons for PowerPoint, Excel and Word, a tab control with a chart tab
' and a ListView data tab, checkboxes and radio buttons for chart and data options, and two
' context menus of data and chart commands. It also holds private fields for a list view comparer,
' two histogram managers and an invoker value. Controls are created and wired up in a part of the
' class not in this file, and Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CAT可視化ツール
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components
            ' must not be touched. components stays Nothing if no container-owned component was
            ' ever added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Always runs last, so the base form can release its window handle and child controls
            ' after the container is gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the partial class attach through Handles
    ''' clauses. Friend makes these controls reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents gpOffice区分 As System.Windows.Forms.GroupBox
    Friend WithEvents PowerPoint As System.Windows.Forms.RadioButton
    Friend WithEvents Excel As System.Windows.Forms.RadioButton
    Friend WithEvents Word As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpグラフ As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Chart comes from System.Windows.Forms.DataVisualization, so the project must reference that
    ''' assembly.
    ''' </summary>
    Friend WithEvents ChartMain As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gpグラフ区分 As System.Windows.Forms.GroupBox
    Friend WithEvents rb成長性 As System.Windows.Forms.RadioButton
    Friend WithEvents rb能力値 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tpデータ As System.Windows.Forms.TabPage
    Friend WithEvents lvデータ As System.Windows.Forms.ListView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btn最新のCATログに更新 As System.Windows.Forms.Button
    Friend WithEvents lblダウンロード期間 As System.Windows.Forms.Label
    Friend WithEvents lblダウンロード時刻 As System.Windows.Forms.Label
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl件数 As System.Windows.Forms.Label
    Friend WithEvents btnデータツール As System.Windows.Forms.Button
    Friend WithEvents contextデータツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuデータ表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu開く As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu名前を付けて保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu上書き保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents gpデータ区分 As System.Windows.Forms.GroupBox
    Friend WithEvents rbすべてのデータ As System.Windows.Forms.RadioButton
    Friend WithEvents rb利用者データ As System.Windows.Forms.RadioButton
    Friend WithEvents llblグラフの設定 As System.Windows.Forms.LinkLabel
    Friend WithEvents contextグラフツール As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuグラフをクリップボードにコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuグラフをファイルに保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuグラフを印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuグラフデータを表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuグラフデータをCSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnグラフツール As System.Windows.Forms.Button
    Friend WithEvents ck最初最高差 As System.Windows.Forms.CheckBox
    Friend WithEvents ck最初最後差 As System.Windows.Forms.CheckBox
    Friend WithEvents ck最高 As System.Windows.Forms.CheckBox
    Friend WithEvents ck最後 As System.Windows.Forms.CheckBox
    Friend WithEvents ck最初 As System.Windows.Forms.CheckBox
    Friend WithEvents rb学部データ As System.Windows.Forms.RadioButton
    Friend WithEvents ck1度しか試験を実施していない利用者を含める As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu統計量表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu開くg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu名前を付けて保存g As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu上書き保存g As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblコース名 As System.Windows.Forms.Label
    Friend WithEvents llbl複数コース名 As System.Windows.Forms.LinkLabel

#Region " フィールド"
    ''' <summary>
    ''' None of these fields has an initializer, so each is Nothing (or its type's default) until
    ''' other code in the class assigns it.
    ''' </summary>
    Private lvデータItemSorter As ListViewItemComparer
    ''' <summary>
    ''' Two separate instances of the same manager type, paired by name with the rb能力値 and rb成長性
    ''' radio buttons.
    ''' </summary>
    Private manager能力値 As ヒストグラムManager
    Private manager成長性 As ヒストグラムManager
    ''' <summary>
    ''' Invoker区分 is a type nested in CATManager; this field holds the type's default until it is
    ''' set.
    ''' </summary>
    Private m_Invoker As CATManager.Invoker区分
#End Region

End Class
