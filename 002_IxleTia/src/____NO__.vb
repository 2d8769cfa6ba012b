<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class シリアルNO検索
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control sits in a WithEvents field, so any method in the class whose Handles clause
    ''' names the field runs on that control's events; assigning another control to the field moves
    ''' those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents menuシリアル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシリアル削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシリアルCSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu認証 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu認証削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu認証CSV出力 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A button raises Click from the user only while it is enabled, so a handler on either of
    ''' these never runs from a click while the button is disabled.
    ''' </summary>
    Friend WithEvents btnシリアル更新 As System.Windows.Forms.Button
    Friend WithEvents btn認証更新 As System.Windows.Forms.Button
    ''' <summary>
    ''' A column header's position in its ListView's Columns collection, not the number in its name,
    ''' decides which subitem index it shows, so reordering columns changes which data appears under
    ''' each header.
    ''' </summary>
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEmergencyOK As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtEmergencyPC名 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtEmergency申請コード As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents menuDalrorio10ライセンス認証 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn検索条件リセット As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged just as a user click does, so any handler on
    ''' these check boxes also runs whenever code changes their state.
    ''' </summary>
    Friend WithEvents ckクラウド As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtProductID As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txt検索条件_備考 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndexChanged fires whenever the selection moves, including when code sets
    ''' SelectedIndex or clears the items, so a handler can see SelectedIndex as -1 and SelectedItem
    ''' as Nothing.
    ''' </summary>
    Friend WithEvents cmb販売先 As System.Windows.Forms.ComboBox
    Friend WithEvents menuシリアルNOをクリップボードにコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmb製品ID As System.Windows.Forms.ComboBox
    Friend WithEvents ckユーザーによる認証取消有効 As System.Windows.Forms.CheckBox
    Friend WithEvents menuシリアルExcel出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu認証Excel出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' TextChanged also fires when code assigns Text, so a handler on this box runs on programmatic
    ''' updates as well as on typing.
    ''' </summary>
    Friend WithEvents txt利用期限 As System.Windows.Forms.TextBox
    Friend WithEvents ck利用期限有効 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu使用不可 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu使用不可_有効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu使用不可_無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu利用期限 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu利用期限_有効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu利用期限_無効にする As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Declared without bounds, so each of these arrays is Nothing until a value is assigned. Any
    ''' code that reads Length or indexes one before then must test for Nothing first.
    ''' </summary>
    Private m_Serials() As DalrorioCloudService.シリアル
    Private m_Ninsyous() As DalrorioCloudService.認証
    Private m_Customers() As DalrorioCloudService.販売先
    ''' <summary>
    ''' Only declared here, so Formatter stays Nothing until an instance is assigned elsewhere in
    ''' the class.
    ''' </summary>
    Private Formatter As IxleTia.SerialNOFormatter

End Class
