' Declares the state of a Windows Forms class that is marked as designer-generated. Shared arrays
' hold records typed by the psService namespace, along with a filter condition, a page number and
' a server time. Because these are Shared, every instance of the form sees one copy of each.
' Per-instance fields hold list views and other controls, one ListViewItemComparer slot per list
' view, a list of controls and two Boolean flags.
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports Microsoft.WindowsAzure
Imports Microsoft.WindowsAzure.StorageClient
imports Ionic.Zip
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ps運用ツール
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so replacing this array from any instance of the form changes what all instances
    ''' read; it is Nothing until assigned.
    ''' </summary>
    Private Shared _PS利用権c() As psService.PS利用権

    Private Shared _PS利用済c() As psService.PS利用済
    ''' <summary>
    ''' Sorter fields are per instance and start as Nothing, unlike the Shared data arrays above.
    ''' </summary>
    Private lvPS利用権ItemSorter As ListViewItemComparer
    Private lvPS利用済ItemSorter As ListViewItemComparer

    Private Shared _Condition As psService.UserCondition2 '利用者を抽出するための抽出条件。
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private Shared _CurrentUserPage As Integer
    Private Shared _年度c() As psService.年度
    Private Shared _学部c() As psService.学部
    Private Shared _管理者c() As psService.管理者
    Private Shared _利用者c() As psService.利用者
    Private Shared _コース管理者c() As psService.コース管理者
    ''' <summary>
    ''' A plain String array, unlike the other Shared arrays, which hold psService record types.
    ''' </summary>
    Private Shared _利用者学部c() As String
    Private Shared _利用者数 As Integer
    Private Shared _アクセスc() As psService.アクセス
    Private Shared _カスタム科目c() As psService.カスタム科目
    ''' <summary>
    ''' Holds DateTime.MinValue until it is first assigned.
    ''' </summary>
    Private Shared _ServerTime As DateTime

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new object to one of
    ''' these fields moves its handlers to that object.
    ''' </summary>
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuコース情報をアップロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuコース情報をダウンロード As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu試験のロックと解除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents ckPowerPointロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckExcelロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckWordロック解除 As System.Windows.Forms.CheckBox
    Friend WithEvents ckOfficeごとにロックを解除する As System.Windows.Forms.CheckBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents lbl人数 As System.Windows.Forms.Label
    Friend WithEvents tpPS利用権 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents lvPS利用権 As System.Windows.Forms.ListView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lvPS利用済 As System.Windows.Forms.ListView
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents menu利用期限継続u_staff_old As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menu利用期限継続a_staff_old As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level declares a Private field, so this list and the sorters below are visible
    ''' only inside this class.
    ''' </summary>
    Dim list例外 As List(Of Control)

    Dim lvコースItemSorter As ListViewItemComparer
    Dim lv利用者左ItemSorter As ListViewItemComparer
    Dim lv利用者右ItemSorter As ListViewItemComparer
    Dim lv管理者左ItemSorter As ListViewItemComparer
    Dim lv管理者右ItemSorter As ListViewItemComparer

    Dim lvコース科目ItemSorter As ListViewItemComparer
    Dim lv利用者cItemSorter As ListViewItemComparer
    Dim lv管理者ItemSorter As ListViewItemComparer
    Dim lvコース管理者aItemSorter As ListViewItemComparer
    Dim lv選択ItemSorter As ListViewItemComparer
    Dim lv利用者ItemSorter As ListViewItemComparer

    Dim lvコース利用者uItemSorter As ListViewItemComparer
    Dim lv利用者科目uItemSorter As ListViewItemComparer
    Dim lv選択courseItemSorter As ListViewItemComparer
    Dim lv選択subjectItemSorter As ListViewItemComparer
    Dim lv試験ItemSorter As ListViewItemComparer

    ''' <summary>
    ''' Both flags start as False and are per instance, not Shared.
    ''' </summary>
    Dim m_スクール情報バインド中 As Boolean
    Dim m_データバインド中 As Boolean
End Class
