' Declares the fields of a Windows Forms form, which inherits from Form: a ListView, buttons, a
' combo box, labels, link labels, panels, a text box, an ImageList, and a large set of
' ToolStripMenuItem and ToolStripSeparator entries. Every control field is declared WithEvents, so
' event handlers can bind to it through Handles clauses. Many menu items appear twice, once under
' a plain name and once with an lv suffix. The class is Partial and carries the DesignerGenerated
' attribute, so these declarations combine with the rest of the class at compile time. Besides the
' controls, it holds three plain private fields: a Hashtable array, an Integer column index, and a
' Boolean flag.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Index

    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field rebinds its handlers when it is assigned. Setting it to a new control
    ''' detaches the Handles-bound handlers from the old instance and attaches them to the new one.
    ''' Setting it to Nothing detaches them without attaching anything.
    ''' </summary>
    Friend WithEvents msgメイン As System.Windows.Forms.Label
    Friend WithEvents PanelU As System.Windows.Forms.Panel
    ''' <summary>
    ''' Renaming any WithEvents field here, such as this ListView, causes a compile error in every
    ''' Handles clause that still names the old field. Rename the field and those clauses together.
    ''' </summary>
    Friend WithEvents myListView As System.Windows.Forms.ListView
    ''' <summary>
    ''' The array is declared with no bounds, so it is Nothing until a sized array is assigned.
    ''' Reading an element or its Length before then throws a NullReferenceException. Each element
    ''' is also Nothing until a Hashtable is stored in it.
    ''' </summary>
    Private groupTables() As Hashtable
    ''' <summary>
    ''' As an Integer field, it starts at 0 until it is assigned. Code that reads it before any
    ''' assignment gets column index 0, not a "no column" marker.
    ''' </summary>
    Private groupColumn As Integer
    Friend WithEvents btn学習開始 As System.Windows.Forms.Button
    Friend WithEvents btn終了 As System.Windows.Forms.Button
    Friend WithEvents ボタンパネル As System.Windows.Forms.Panel
    Friend WithEvents btnGO As System.Windows.Forms.Button
    Friend WithEvents cmb学習モード As System.Windows.Forms.ComboBox
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lbl問題ありません As System.Windows.Forms.Label
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl学習モード As System.Windows.Forms.Label
    Friend WithEvents menu学習情報リセット As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents menu学習内容を出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuスタッフ専用 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu習熟度を個別に変更 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解答例出力スタッフ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu作業表出力スタッフ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuLearningItemsビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txt問題文 As System.Windows.Forms.TextBox
    Friend WithEvents llbl解説 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu解説 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuコメント As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu学習開始 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents contextListViewSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu問題文 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu指導書の印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu解説解答例出力スタッフ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu学習分野ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題インポート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題出題しない As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題出題する As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This item and the other lv-suffixed items below are separate objects from their unsuffixed
    ''' counterparts. Enabling, hiding or checking one of a pair leaves the other unchanged unless
    ''' code updates both.
    ''' </summary>
    Friend WithEvents menu問題lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題作成lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題削除lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題をインポートlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題出題しないlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題出題するlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題削除ローカル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題を削除ローカルlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題を削除クラウドlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuQuestionDataをダウンロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダ編集 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題出力する As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu問題出力するlv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu習熟度を個別に変更lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblクリアスター As System.Windows.Forms.Label
    Friend WithEvents lblCAL情報 As System.Windows.Forms.Label
    Friend WithEvents menuCSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents llbl動画 As System.Windows.Forms.LinkLabel
    Friend WithEvents menu動画 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuデモWebページ作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuデモWebページ作成lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuデモCss作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuデモCss作成lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuダイレクトリンク出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuダイレクトリンク出力lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリストをCSV出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu応募スクール登録 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu応募スクール登録lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu応募スクール表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep応募スクール As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu応募スクール表示lv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep応募スクールlv As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Handles clauses refer to this field by its full name, underscore included, for example
    ''' menu問題インポート_複数.Click. Keep that spelling exact when wiring handlers.
    ''' </summary>
    Friend WithEvents menu問題インポート_複数 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題インポート_複数lv As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A Boolean field defaults to False. This flag stays False until code sets it, including for
    ''' any checks made while the form is being constructed.
    ''' </summary>
    Private demo_guide As Boolean
End Class
