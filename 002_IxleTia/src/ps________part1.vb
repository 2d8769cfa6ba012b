' Partial Windows Forms form class marked as designer-generated, declaring check boxes, a text box
' and tool strip menu items as WithEvents fields so that Handles clauses can bind to their events,
' plus private sorter and Integer state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class psスタッフツール
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields start as Nothing until a control instance is assigned, and Handles
    ''' bindings attach only once one is.
    ''' </summary>
    Friend WithEvents ck利用期限継続有効 As CheckBox
    Friend WithEvents ck利用者管理者登録履歴有効 As CheckBox
    Friend WithEvents ckパスワード設定コメント有効 As CheckBox
    Friend WithEvents ckサマリーツール権限制限有効 As CheckBox
    Friend WithEvents txtパスワード設定コメント As TextBox
    Friend WithEvents menuCATログ_CSV出力 As ToolStripMenuItem
    Friend WithEvents menuライセンス認証ログ_CSV出力 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents menu利用者管理者登録ログ_CSV出力_Old As ToolStripMenuItem
    Friend WithEvents ck購入チェック管理機能無効 As CheckBox
    Friend WithEvents menuアクセスログ_CSV出力 As ToolStripMenuItem
    Friend WithEvents Label13 As Label
    Friend WithEvents ck利用者による認証取消不可 As CheckBox
    Friend WithEvents menu利用者管理者登録ログ_CSV出力 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As ToolStripSeparator
    Friend WithEvents menuコース利用者登録数 As ToolStripMenuItem
    Friend WithEvents menuスクール設定情報を出力 As ToolStripMenuItem
    Friend WithEvents menu購入チェック製品を変更 As ToolStripMenuItem

    ''' <summary>
    ''' Separate comparer fields let each list view hold its own comparer object.
    ''' </summary>
    Private lvスクールItemSorter As ListViewItemComparer

    Private lvスクール科目ItemSorter As ListViewItemComparer

    ''' <summary>
    ''' As an Integer field this starts at 0 until code assigns it.
    ''' </summary>
    Private コースID As Integer

End Class
