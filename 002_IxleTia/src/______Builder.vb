' The designer-generated part of a Windows Forms form. It creates the form's controls when the
' form is constructed and frees its component container when the form is disposed. It also
' declares the label, link labels, buttons, check boxes, combo box, text box and menu items that
' the rest of the class uses. Two shared Boolean flags hold batch package state that every
' instance of the form sees.
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.IO.Compression
Imports System.Web.HttpUtility
Imports System.Security.Cryptography
Imports System.Management
Imports Ionic.Zip


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class セットアップBuilder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields stay Nothing until it has
    ''' created them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if disposing the
        ' container throws.
        Try
            ' The container is only disposed on an explicit Dispose call, not during finalization,
            ' and only if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls, and assigning a new control moves
    ''' its handlers to it.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnアップロード_アップロード As System.Windows.Forms.Button
    Friend WithEvents llblAddress As System.Windows.Forms.LinkLabel
    Friend WithEvents menu科目データをビルド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu科目データ同期チェック As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu科目データデモを退避 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ckクラウド製品 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb利用者自動登録スクールID As System.Windows.Forms.ComboBox
    Friend WithEvents ck利用者自動登録有効 As System.Windows.Forms.CheckBox
    Friend WithEvents ck利用者による認証取消不可 As System.Windows.Forms.CheckBox
    Friend WithEvents menuパッケージ一括処理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuパッケージ一括処理_ビルド As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuパッケージ一括処理_圧縮 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuパッケージ一括処理_アップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnクラウド科目を指定する As System.Windows.Forms.Button
    Friend WithEvents txtクラウド科目を指定する As System.Windows.Forms.TextBox
    Friend WithEvents ckクラウド科目を指定する As System.Windows.Forms.CheckBox
    Friend WithEvents ck仮想デスクトップ有効 As System.Windows.Forms.CheckBox
    Friend WithEvents ckスクールIDを個別に登録する As System.Windows.Forms.CheckBox
    Friend WithEvents menuDLファイル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents llblDLFiles As System.Windows.Forms.LinkLabel
    Friend WithEvents ck準自動 As System.Windows.Forms.CheckBox
    Friend WithEvents menuパッケージ一括処理_すべて As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuオンラインショップ一括処理 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' The field has no As clause, so it is declared as Object.
    ''' </summary>
    Private schools
    ''' <summary>
    ''' The property is Shared, so it holds one value for the whole application, not one per form
    ''' instance.
    ''' </summary>
    Shared Property パッケージ一括ビルド As Boolean

    Shared Property パッケージ一括ビルド_プログラム圧縮済 As Boolean

End Class
