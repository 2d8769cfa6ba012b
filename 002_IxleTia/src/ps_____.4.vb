' Declares the state of a Windows Forms form: the controls it hosts and the other fields its
' methods read and write. Controls are held in WithEvents fields, so any method with a Handles
' clause naming one receives that control's events. By name, the controls cover scheduled and
' immediate mail support, exam logs, rankings, question logs, always-correct questions, Office
' unlock options and CSV export menus. Most other fields are ListViewItemComparer instances named
' after list views, alongside three lists of 学習ログItem and a few flags. Three fields are Shared, so
' every open instance of the form sees the same value; all other fields belong to a single form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ps管理ツール
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets any code in the same assembly reach each control. WithEvents ties Handles
    ''' clauses to whatever object the field holds, so assigning a new control detaches the handlers
    ''' from the old one and attaches them to the new one.
    ''' </summary>
    Friend WithEvents ck定期メール日付 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ck定期メール毎日 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb定期メール曜日値 As System.Windows.Forms.ComboBox
    Friend WithEvents ck定期メール曜日 As System.Windows.Forms.CheckBox
    Friend WithEvents grp管理者の設定 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ck管理者にもメールを送信する As System.Windows.Forms.CheckBox
    Friend WithEvents lblメールサポートステータス As System.Windows.Forms.Label
    Friend WithEvents grp即時メールサポート As System.Windows.Forms.GroupBox
    Friend WithEvents btnプレビュー5 As System.Windows.Forms.Button
    Friend WithEvents ckすべての問題の習熟度がAになりました As System.Windows.Forms.CheckBox
    Friend WithEvents btnメールサポートを開始する As System.Windows.Forms.Button
    Friend WithEvents grp定期メールサポート As System.Windows.Forms.GroupBox
    Friend WithEvents btn定期メールサポートをテスト As System.Windows.Forms.Button
    Friend WithEvents btnプレビュー1 As System.Windows.Forms.Button
    Friend WithEvents cmb未利用日数 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ckナレローを使っていますか As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnメールサポート既定値 As System.Windows.Forms.Button
    Friend WithEvents btnメールサポート更新 As System.Windows.Forms.Button
    Friend WithEvents tp試験ログ As System.Windows.Forms.TabPage
    Friend WithEvents pn試験結果Back As System.Windows.Forms.Panel
    Friend WithEvents pn試験結果R As System.Windows.Forms.Panel
    Friend WithEvents lbl試験情報がありません_試験 As System.Windows.Forms.Label
    Friend WithEvents lv試験ログ As System.Windows.Forms.ListView
    Friend WithEvents pn試験結果B As System.Windows.Forms.Panel
    Friend WithEvents btn試験の詳細を表示 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pn試験結果TR As System.Windows.Forms.Panel
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents pn試験結果L As System.Windows.Forms.Panel
    Friend WithEvents lbl試験情報がありません_試験選択 As System.Windows.Forms.Label
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents lv試験 As System.Windows.Forms.ListView
    Friend WithEvents pn試験結果TL As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb自動ロック時間 As System.Windows.Forms.ComboBox
    Friend WithEvents ck自動ロック As System.Windows.Forms.CheckBox
    Friend WithEvents btn試験のロックと解除 As System.Windows.Forms.Button
    Friend WithEvents tpランキング As System.Windows.Forms.TabPage
    Friend WithEvents pnLearningBack As System.Windows.Forms.Panel
    Friend WithEvents pnLearningData As System.Windows.Forms.Panel
    Friend WithEvents lvランキング As System.Windows.Forms.ListView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lvランキング科目選択 As System.Windows.Forms.ListView
    Friend WithEvents pnLearningFooter As System.Windows.Forms.Panel
    Friend WithEvents tp問題ログ As System.Windows.Forms.TabPage
    Friend WithEvents pn問題ログBack As System.Windows.Forms.Panel
    Friend WithEvents pn問題ログR As System.Windows.Forms.Panel
    Friend WithEvents lv問題ログ As System.Windows.Forms.ListView
    Friend WithEvents pn問題ログRB As System.Windows.Forms.Panel
    Friend WithEvents txt問題文 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btn解説 As System.Windows.Forms.Button
    Friend WithEvents lbl問題ログありません As System.Windows.Forms.Label
    Friend WithEvents pn問題ログRT As System.Windows.Forms.Panel
    Friend WithEvents pn問題ログ利用者選択 As System.Windows.Forms.Panel
    Friend WithEvents lbl問題ログメッセージ As System.Windows.Forms.Label
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents pn問題ログL As System.Windows.Forms.Panel
    ''' <summary>
    ''' These three are Private rather than Friend, so unlike the surrounding controls they can be
    ''' reached only from code inside this class.
    ''' </summary>
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Private WithEvents TabControl2 As System.Windows.Forms.TabControl
    Private WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents menu常に正解にする問題を追加_利用者 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu常に正解にする問題をすべて削除 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The declarations alone do not place any ToolStripMenuItem under this ContextMenuStrip; the
    ''' structure of the menu is set wherever its Items collection is filled.
    ''' </summary>
    Friend WithEvents context常に正解にする問題 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu常に正解にする問題を追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu常に正解にする問題を削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnツール_常に正解にする問題 As System.Windows.Forms.Button
    Friend WithEvents pnOfficeロック As System.Windows.Forms.Panel
    Friend WithEvents ckPowerPointロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckExcelロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckWordロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckOfficeごとにロックを解除する As System.Windows.Forms.CheckBox
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Each of these three ContextMenuStrip fields is paired by name with a single CSV export item,
    ''' and the three names match the three sorters and three item lists declared further down.
    ''' </summary>
    Friend WithEvents context学習ログ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu学習ログ_CSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents context学習ログ_最新 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu学習ログ_最新_CSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents context学習ログ_最新の合計 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu学習ログ_最新の合計_CSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ck学習時間を秒で表示 As System.Windows.Forms.CheckBox
    Friend WithEvents llbl複数コース名 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblコース名 As System.Windows.Forms.Label
    Friend WithEvents btnツール_学習ログ As System.Windows.Forms.Button
    Friend WithEvents contextツール_学習ログ As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuCSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCSV出力_最新の学習ログ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCSV出力_最新の学習ログ_すべての利用者 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCSV出力_学習ログ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuCSV出力_最新の学習ログ_合計 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators only split a menu visually and raise no click of their own, but they are still
    ''' fields and must be added to a strip's Items to show.
    ''' </summary>
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn公開するコース_すべて解除 As System.Windows.Forms.Button
    Friend WithEvents btn公開するコース_すべて選択 As System.Windows.Forms.Button
    Friend WithEvents btn管理ツールを更新 As System.Windows.Forms.Button
    Friend WithEvents context学習ログ_学習ログなし As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menu学習ログ_学習ログなし_CSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCSV出力_学習ログなし As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Shared, so one array serves every instance of the form; it is Nothing until assigned, so any
    ''' read of its Length or elements must allow for that.
    ''' </summary>
    Private Shared m_CurrentCourseIDc_Multiple() As Integer

    ''' <summary>
    ''' Shared Boolean, False until set, and it keeps its value across every instance of the form
    ''' for as long as the application runs.
    ''' </summary>
    Private Shared m_ローカル As Boolean

    ' コース選択からの呼び出し中フラグ
    Private Shared m_コース選択からの呼び出し As Boolean

    ''' <summary>
    ''' Instance field, Nothing until a psChartSettings object is assigned.
    ''' </summary>
    Private m_ChartSettings As psChartSettings

    '---------------------------------------------------------------
    '  メールサポートの設定
    '---------------------------------------------------------------

    Private lvグラフ利用者選択ItemSorter As ListViewItemComparer

    '  メールサポート

    ' このフラグが立っているときは、SelectedIndexChangedで何もしない

    ' このフラグが立っている場合は、再度、メール情報のバインドが必要
    Private m_メールサポート情報の更新が必要 As Boolean


    '---------------------------------------------------------------
    '  ランキングタブのコントロール
    '---------------------------------------------------------------

    ' ItemSorter

    Private lvランキング科目選択ItemSorter As ListViewItemComparer
    ''' <summary>
    ''' Keeping each comparer in a field rather than a local means the same instance, and any state
    ''' it carries, lasts as long as the form.
    ''' </summary>
    Private lvランキングItemSorter As ListViewItemComparer

    ''' <summary>
    ''' Declared like the others but matched here by no ListView field of the same name, so it is
    ''' Nothing until something assigns it.
    ''' </summary>
    Private lv学部ランキングItemSorter As ListViewItemComparer
    '---------------------------------------------------------------
    '  学習進捗の計画タブのコントロール
    '---------------------------------------------------------------



    Private FirstDay As Date
    ''' <summary>
    ''' Date is a value type, so SelectedDay and FirstDay hold Date.MinValue until set rather than
    ''' Nothing. In Visual Basic, comparing a Date with Nothing compares it with that same default.
    ''' </summary>
    Private SelectedDay As Date

    ''' <summary>
    ''' Three separate comparers let each of the three study-plan lists keep its own sort
    ''' independently of the others.
    ''' </summary>
    Private lv学習計画ItemSorter As ListViewItemComparer
    Private lv学習計画タスクItemSorter As ListViewItemComparer
    Private lv学習計画タスクALLItemSorter As ListViewItemComparer

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this ToolTip; it is Nothing
    ''' until one is created and assigned.
    ''' </summary>
    Private CalenderTooltip As ToolTip

    '---------------------------------------------------------------
    '  学習問題ログ
    '---------------------------------------------------------------

    ' ItemSorter
    Private lv問題ログ科目選択ItemSorter As ListViewItemComparer
    ''' <summary>
    ''' As with the other sorters, this field stays Nothing until a ListViewItemComparer is
    ''' assigned.
    ''' </summary>
    Private lv問題ログItemSorter As ListViewItemComparer

    '---------------------------------------------------------------
    '  学習ログのタブコントロール
    '---------------------------------------------------------------

    Private lv最新の学習ログItemSorter As ListViewItemComparer
    ''' <summary>
    ''' Five sorters cover the study-log area, one for each list named after a log view.
    ''' </summary>
    Private lv学習ログなしItemSorter As ListViewItemComparer
    Private lv学習ログItemSorter As ListViewItemComparer            ' 学習科目ログ
    Private lv学習ログ_最新ItemSorter As ListViewItemComparer
    Private lv学習ログ_最新の合計ItemSorter As ListViewItemComparer

    ''' <summary>
    ''' The three lists start as Nothing and pair by name with the three sorters just above, so each
    ''' log view keeps its own items.
    ''' </summary>
    Private 学習ログItems As List(Of 学習ログItem)                   ' 学習科目ログ
    Private 学習ログ_最新Items As List(Of 学習ログItem)
    Private 学習ログ_最新の合計Items As List(Of 学習ログItem)

    '---------------------------------------------------------------
    '  利用者ツール
    '---------------------------------------------------------------

    ' ItemSorter
    Private lv利用者ItemSorter As ListViewItemComparer

    '  常に正解にする

    Private lv常に正解にする問題ItemSorter As ListViewItemComparer

    '---------------------------------------------------------------
    '  試験ログ
    '---------------------------------------------------------------

    ' 試験ログのItemSorter
    Private lv試験ItemSorter As ListViewItemComparer
    ''' <summary>
    ''' Separate from lv試験ItemSorter, so the exam list and the exam-log list are sorted
    ''' independently.
    ''' </summary>
    Private lv試験ログItemSorter As ListViewItemComparer

    '---------------------------------------------------------------
    '  カスタム科目
    '---------------------------------------------------------------
    ' カスタム科目のItemSorter
    Private lvカスタム科目ItemSorter As ListViewItemComparer

    Private lvカスタム問題ItemSorter

    ''' <summary>
    ''' An array of Hashtable, Nothing until created; creating the array does not create the tables,
    ''' so each element stays Nothing until one is assigned.
    ''' </summary>
    Private groupTables() As Hashtable

End Class
