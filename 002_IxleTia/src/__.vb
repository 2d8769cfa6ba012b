' Declares the fields of a Windows Forms window class. These are the WithEvents controls (buttons,
' labels, a timer, panels, picture boxes, check boxes, a splitter and many ToolStrip menu items),
' a few state fields, and Win32 imports for system-wide hot keys. WithEvents lets Handles clauses
' elsewhere in the class bind handlers to these fields, and assigning a new control to a field
' moves those handlers to it. The Win32 hot key calls work in order: GlobalAddAtom yields an ID,
' RegisterHotKey binds that ID and a key combination to a window handle, Windows posts WM_HOTKEY
' to that window, and UnregisterHotKey and GlobalDeleteAtom release the registration.
Imports System.Data.OleDb
Imports System.ServiceModel
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_問題
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 次へ As System.Windows.Forms.Button
    Friend WithEvents 終了 As System.Windows.Forms.Button
    Friend WithEvents リセット As System.Windows.Forms.Button
    Friend WithEvents 学習内容 As System.Windows.Forms.Label
    Friend WithEvents 学習モード As System.Windows.Forms.Label
    Friend WithEvents 習熟度 As System.Windows.Forms.Label
    Friend WithEvents 解説 As System.Windows.Forms.Button
    Friend WithEvents ジャンプ As System.Windows.Forms.Button
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can touch the
    ''' controls declared here without marshalling calls.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents 問題ID As System.Windows.Forms.Label
    Friend WithEvents ふせん As System.Windows.Forms.CheckBox
    Friend WithEvents 時間 As System.Windows.Forms.Label
    Friend WithEvents menu問題文を保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu学習内容の編集 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu指導書 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu指導書ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuエリア測定を無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 操作ボタンを切り離す As System.Windows.Forms.PictureBox
    Friend WithEvents Panel切り離し画像 As System.Windows.Forms.Panel
    Friend WithEvents Panel問題文 As System.Windows.Forms.Panel
    Friend WithEvents Panelタスクバー As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pic問題文スクロール As System.Windows.Forms.PictureBox
    Friend WithEvents スキップ数 As System.Windows.Forms.Label
    Friend WithEvents menu解説ビルダ編集 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu指導書ビルダ編集 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu指導書ビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダ上書き保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダ名前を付けて保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuデモビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuデモビルダインポート As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuデモビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシミュレーションビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシミュレーションビルダ追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシミュレーションビルダアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシミュレーションビルダエリア測定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu問題マップ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダ削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu指導書ビルダ削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuデモビルダ削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリソースビルダ削除クラウド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定機能拡張 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定機能拡張_有効 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定機能拡張_判定間隔 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menu判定機能拡張_正解で次の問題へ移動しない As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定機能拡張_途中経過を表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定機能拡張_正解で次の問題へ移動するまでの時間 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuリフレクション判定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuリソースビルダ_正解コメント As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu動画 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダアップロード_対象外 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuシミュレーションサイズ自動調整を無効にする As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu判定検査_利用者用 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダ新規作成 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents タスクバーを表示 As System.Windows.Forms.CheckBox
    Friend WithEvents menu解説 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu終了 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu復習 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 次 As System.Windows.Forms.Button
    Friend WithEvents 前 As System.Windows.Forms.Button
    Friend WithEvents ボタンパネル As System.Windows.Forms.Panel
    Friend WithEvents 関連 As System.Windows.Forms.Button
    Friend WithEvents 復元最小化 As System.Windows.Forms.PictureBox
    Friend WithEvents menuコメント As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuスタッフ専用 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu解説ビルダ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu随時処理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu操作ボタンを切り離す As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Nothing until assigned elsewhere; code reading it must expect Nothing.
    ''' </summary>
    Private m_解説 As frm_デモ解説
    Private コメントDisplay As テキストDisplay 'frm_デモ解説の基本クラス

    ''' <summary>
    ''' Being a Boolean field, this flag starts False for each new form instance.
    ''' </summary>
    Private 判定機能拡張_正解で次の問題へ移動しない_正解済 As Boolean

    'キーインターセプトの追加
    Private Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As IntPtr, _
     ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Keys) As Integer
    ''' <summary>
    ''' RegisterHotKey returns nonzero on success and zero on failure, for example when another
    ''' window already holds the same combination. The vk argument should carry only the key code,
    ''' because the modifier bits of Keys (Shift = &amp;H10000) are not the MOD_ values. Modifiers
    ''' go in fsModifiers. UnregisterHotKey must be given the same hwnd and id that were registered.
    ''' </summary>
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As IntPtr, _
     ByVal id As Integer) As Integer
    ''' <summary>
    ''' An ATOM is 16 bits, hence Short, and zero means failure. Atoms at or above &amp;HC000 come
    ''' out negative as Short. When such a value is widened to the Integer id of RegisterHotKey, VB
    ''' sign-extends it, so &amp;HC001 arrives as -16383.
    ''' </summary>
    Private Declare Function GlobalAddAtom Lib "kernel32" Alias "GlobalAddAtomA" (ByVal lpString As String) As Short
    ''' <summary>
    ''' Each GlobalDeleteAtom call drops one reference. The atom disappears only when its count
    ''' reaches zero, and the call returns zero on success.
    ''' </summary>
    Private Declare Function GlobalDeleteAtom Lib "kernel32" Alias "GlobalDeleteAtom" (ByVal nAtom As Short) As Short
    ''' <summary>
    ''' These flags are combined with Or into fsModifiers. For example, MOD_CONTROL Or MOD_SHIFT
    ''' gives &amp;H6, which means Ctrl+Shift.
    ''' </summary>
    Private Const MOD_ALT As Integer = &H1
    Private Const MOD_CONTROL As Integer = &H2
    Private Const MOD_SHIFT As Integer = &H4
    Private Const MOD_WIN As Integer = &H8
    ''' <summary>
    ''' Windows posts this message to the registering window, with the hot key's id in WParam. A
    ''' WndProc override can compare Msg against it and route by id.
    ''' </summary>
    Private Const WM_HOTKEY As Integer = &H312
    ''' <summary>
    ''' These three IDs stay 0 until assigned, so a zero value here does not mean a registered key.
    ''' </summary>
    Private hotkeyID_デモと解説, _
        hotkeyID_リセット, _
        hotkeyID_判定 As Short
    ''' <summary>
    ''' Like the flag above, this is False for every new instance until set.
    ''' </summary>
    Private 動画表示済 As Boolean

End Class
