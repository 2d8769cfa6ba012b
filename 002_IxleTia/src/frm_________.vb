' Declares the controls of a Windows Forms form and the private state it keeps. The controls are
' picture boxes, link labels, a list view, panels, labels, buttons, and many tool-strip menu items
' and separators. The state covers grouping, scrolling, resource paths, a string lookup table and
' a fixed document name. Only one field initializer runs code; every other field starts at its
' type's default value until something assigns it. The Imports apply only to this source file, so
' other files of the same partial class must import what they use themselves.
Imports System.Web
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Security
Imports System.Security.Cryptography
Imports Ionic.Zip
Imports System.ServiceModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as Nothing; nothing declared here creates the container, so code that disposes it
    ''' must allow for Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly. WithEvents lets
    ''' methods attach with Handles clauses, and assigning a new instance to one of these fields
    ''' moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' A single ListView instance; replacing it through this WithEvents field keeps its
    ''' Handles-bound handlers attached to whatever instance the field holds.
    ''' </summary>
    Friend WithEvents myListView As System.Windows.Forms.ListView
    Friend WithEvents PanelU As System.Windows.Forms.Panel
    Friend WithEvents msgメイン As System.Windows.Forms.Label
    Friend WithEvents PanelB As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn終了 As System.Windows.Forms.Button
    Friend WithEvents btn次へ As System.Windows.Forms.Button
    Friend WithEvents ボタンパネル As System.Windows.Forms.Panel
    Friend WithEvents btnツール As System.Windows.Forms.Button
    Friend WithEvents menuアップデート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuスタッフ専用 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGO As System.Windows.Forms.Button
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents menuライセンス認証 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Tool-strip separators only draw a divider, so hiding or showing one leaves the neighbouring
    ''' menu items' handlers and state untouched.
    ''' </summary>
    Friend WithEvents SeparatorStaff As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu暗号化と復号化 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu暗号化 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu復号化 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared alongside menuバージョン変更 as a distinct item, so a Handles clause must name the exact
    ''' field whose Click it wants.
    ''' </summary>
    Friend WithEvents menuバージョン変更_old As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl科目ありません As System.Windows.Forms.Label
    Friend WithEvents menuデモ最終処理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl動作環境メッセージ As System.Windows.Forms.Label
    Friend WithEvents menuプレミアムシステム As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparatorPS10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblPSステータス As System.Windows.Forms.Label
    Friend WithEvents btnヘルプ As System.Windows.Forms.Button
    Friend WithEvents menuご利用の手引き As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuバージョン情報 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuインストール履歴 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuエラーログ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu使用許諾契約書 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuナレローカスタマーサポート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuナレローに関するお問い合わせ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 習熟度バー As System.Windows.Forms.PictureBox
    Friend WithEvents menu製品情報出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents タイトル As System.Windows.Forms.Label
    Friend WithEvents menuナレロー色設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu開発ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuナレローのホームページ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuナレロープロジェクトをエクスポート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents info As System.Windows.Forms.Label
    Friend WithEvents menuその他 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuインストールライセンス認証 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuインストール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuライセンス認証メニュー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuライセンス認証_tornelor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu実行速度測定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuデジタルライセンスカード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシリアルNO検索_大量出力 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuオンライン購入者へメール送信 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuCAL習熟度分析ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu創価大学修正20230511 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu共有科目ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu共有科目ツール_スタッフ専用 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu共有科目開発モード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuデジタル署名 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPS利用権 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu科目バージョン管理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A separate field from menuバージョン変更_old; enabling or hiding one has no effect on the other.
    ''' </summary>
    Friend WithEvents menuバージョン変更 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuカスタム科目管理ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents separator管理ツール As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents separatorCAT As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuシリアルNO差し込み印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシリアルNO差し込み印刷_差し込み印刷 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシリアルNO差し込み印刷_アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシリアルNO差し込み印刷_ダウンロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題募集科目開発モード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu問題募集科目を利用するにあたっての同意事項取消 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu動画ファイルサイズ分析 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuサブフォルダ名一覧をクリップボードにコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuファイル名一覧をクリップボードにコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuフルバックアップ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuデジタル署名_Verify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuナレロー二重チェックを無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuメールサポート管理ツール As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu購入チェック製品条件テスト As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The last control field; each menu item here is a separate instance, and any item left
    ''' unassigned stays Nothing, so touching it would throw.
    ''' </summary>
    Friend WithEvents menu学習内容を出力 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level declares a Private field; as a String it holds Nothing until set.
    ''' </summary>
    Dim m_科目ID As String
    ''' <summary>
    ''' Evaluated once per instance, as the index screen's: the subject list is grouped by category where it is True.
    ''' </summary>
    Dim isRunningXPOrLater As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd; any reader
    ''' must check for that first.
    ''' </summary>
    Dim groupTables() As Hashtable
    ''' <summary>
    ''' Integer fields start at 0, so before any assignment a read sees column 0 rather than an
    ''' error.
    ''' </summary>
    Dim groupColumn As Integer
    ''' <summary>
    ''' Starts at 0; as a plain Integer, adding past Integer.MaxValue raises an OverflowException
    ''' under default project settings.
    ''' </summary>
    Dim ScrollIndex As Integer
    ''' <summary>
    ''' Starts False, so before anything sets it, any check of this flag sees the not-scrolling
    ''' state.
    ''' </summary>
    Dim Scrolling As Boolean

    ''' <summary>
    ''' A reference to a Versions instance, Nothing until assigned.
    ''' </summary>
    Dim 対象Versions As Versions

    ''' <summary>
    ''' Defaults to False until something sets it.
    ''' </summary>
    Private m_イントロダクション非表示 As Boolean

    ''' <summary>
    ''' Holds the default value of DialogResult区分 until something assigns it.
    ''' </summary>
    Dim m_MyDialogResult As DialogResult区分
    ''' <summary>
    ''' Holds Nothing until assigned, so any member access before then throws.
    ''' </summary>
    Dim m_グループ As IxleTia.psService.グループ

    ''' <summary>
    ''' These path strings start as Nothing, not as empty strings, so callers that pass them to path
    ''' APIs before they are set would pass Nothing.
    ''' </summary>
    Dim m_ResourceDir As String
    Dim m_ControlsPropertiesManagerPath As String
    Dim m_ResourceManagerPath As String
    ''' <summary>
    ''' Nothing until a dictionary is created. Created without a comparer, it compares keys
    ''' ordinally and case-sensitively; Add throws on a duplicate key, while the indexer overwrites
    ''' the existing entry.
    ''' </summary>
    Dim m_Correspondence As Dictionary(Of String, String)

    ''' <summary>
    ''' A compile-time constant naming a .docx file. It is substituted at each use, so changing it
    ''' takes a rebuild of every place that reads it.
    ''' </summary>
    Const スタートアップガイドBlobName As String = "startupguide.docx"
End Class
