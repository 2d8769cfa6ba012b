Imports System.IO

' Per-user learning data (dataset XML files under AdminData), the typed datasets they use, and
' small shared types of the Dalrorio class.

''' <summary>A DataSet kept as an XML file (XMLDirectoryName\XMLFileName).</summary>
Public Class XMLDataSet
    Public Property DataSet As DataSet
    Public Property XMLDirectoryName As String
    Public Property XMLFileName As String

    Public ReadOnly Property XMLPath As String
        Get
            Return Path.Combine(XMLDirectoryName, XMLFileName)
        End Get
    End Property

    ''' <summary>Loads the file when it exists (schema from the file only when 読み込み時にスキーマを使う).</summary>
    Public Sub XMLDataバインド(Optional ByVal 読み込み時にスキーマを使う As Boolean = True)
        DataSet.Clear()
        If File.Exists(XMLPath) Then
            DataSet.ReadXml(XMLPath, If(読み込み時にスキーマを使う, XmlReadMode.Auto, XmlReadMode.IgnoreSchema))
        End If
    End Sub

    ''' <summary>Writes the dataset (with its schema when 書き込み時にスキーマを含める), creating the folder.</summary>
    Public Sub XML更新(Optional ByVal 書き込み時にスキーマを含める As Boolean = True)
        Directory.CreateDirectory(XMLDirectoryName)
        DataSet.WriteXml(XMLPath, If(書き込み時にスキーマを含める, XmlWriteMode.WriteSchema, XmlWriteMode.IgnoreSchema))
    End Sub
End Class

''' <summary>Mastery per question (rows only for A and B).</summary>
Public Class DataSetMasterLevel
    Inherits DataSet
    Public Sub New()
        DataSetName = "DataSetMasterLevel"
        Dim t = Tables.Add("MasterLevel")
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add("MasterLevel", GetType(String))
        t.PrimaryKey = {t.Columns("ID")}
    End Sub
End Class

''' <summary>The subject's learning record: one row.</summary>
Public Class DataSetLearningRecord
    Inherits DataSet
    Public Sub New()
        DataSetName = "DataSetLearningRecord"
        Dim t = Tables.Add("LearningRecord")
        t.Columns.Add("最終学習日", GetType(Date))
        For Each c In {"最終学習時間", "学習時間", "問題数", "習熟度A", "習熟度B"}
            t.Columns.Add(c, GetType(Integer))
        Next
    End Sub
End Class

''' <summary>Sticky notes (Flag) and comments (Comment) per question.</summary>
Public Class DataSetFlagComment
    Inherits DataSet
    Public Sub New(ByVal テーブル名 As String, ByVal 列名 As String, ByVal 列の型 As Type)
        DataSetName = "DataSet" & テーブル名
        Dim t = Tables.Add(テーブル名)
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add(列名, 列の型)
        t.PrimaryKey = {t.Columns("ID")}
    End Sub
End Class

''' <summary>LearningItems\&lt;科目ID&gt;.xml: the questions' learning contents and fields.</summary>
Public Class DataSetLearningItems
    Inherits DataSet
    Public Sub New()
        DataSetName = "DataSetLearningItems"
        Dim t = Tables.Add("問題tbl")
        t.Columns.Add("問題ID", GetType(Integer))
        t.Columns.Add("学習内容", GetType(String))
        t.Columns.Add("学習分野ID", GetType(Integer))
        t.Columns.Add("アプリケーション区分", GetType(Integer))
        t.Columns.Add("アプリケーション区分名", GetType(String))
        t.PrimaryKey = {t.Columns("問題ID")}
        t = Tables.Add("学習分野tbl")
        t.Columns.Add("学習分野ID", GetType(Integer))
        t.Columns.Add("学習分野", GetType(String))
        t.PrimaryKey = {t.Columns("学習分野ID")}
    End Sub
End Class

''' <summary>Question-keyed values of one subject in an XML file (sticky notes, comments, results).</summary>
Public MustInherit Class 問題別データc
    Protected ReadOnly m_データ As New XMLDataSet
    Protected ReadOnly m_列名 As String
    Public ReadOnly Property 科目 As 科目

    Protected Sub New(ByVal 科目 As 科目, ByVal テーブル名 As String, ByVal 列名 As String, ByVal 列の型 As Type)
        Me.科目 = 科目
        m_列名 = 列名
        m_データ.DataSet = New DataSetFlagComment(テーブル名, 列名, 列の型)
    End Sub

    Public Sub データバインド(ByVal XMLDirectoryName As String, ByVal XMLFileName As String)
        m_データ.XMLDirectoryName = XMLDirectoryName
        m_データ.XMLFileName = XMLFileName
        m_データ.XMLDataバインド()
    End Sub

    Protected ReadOnly Property DataTable As DataTable
        Get
            Return m_データ.DataSet.Tables(0)
        End Get
    End Property

    Protected Function Get値(ByVal 問題ID As Integer) As Object
        Dim r = DataTable.Rows.Find(問題ID)
        Return If(r Is Nothing, Nothing, DBNullToNothing(r(m_列名)))
    End Function

    ''' <summary>Stores the value (Nothing removes the row) and saves the file.</summary>
    Protected Sub Set値(ByVal 問題ID As Integer, ByVal 値 As Object)
        Dim r = DataTable.Rows.Find(問題ID)
        If 値 Is Nothing Then
            If r IsNot Nothing Then r.Delete()
        Else
            If r Is Nothing Then
                r = DataTable.NewRow
                r("ID") = 問題ID
                DataTable.Rows.Add(r)
            End If
            r(m_列名) = 値
        End If
        m_データ.XML更新()
    End Sub

    Public Sub 全削除()
        DataTable.Rows.Clear()
        m_データ.XML更新()
    End Sub
End Class

Public Class ふせんc
    Inherits 問題別データc
    Public Sub New(ByVal 科目 As 科目)
        MyBase.New(科目, "Flag", "Flag", GetType(Boolean))
    End Sub
    Public Function Getふせん(ByVal 問題ID As Integer) As Boolean
        Return NothingToAnyValue(Of Boolean)(Get値(問題ID), False)
    End Function
    Public Sub Setふせん(ByVal 問題ID As Integer, ByVal ふせん As Boolean)
        Set値(問題ID, If(ふせん, CObj(True), Nothing))
    End Sub
    Public Sub SetふせんALL(ByVal ふせん As Boolean)
        If Not ふせん Then
            全削除()
        Else
            For Each q In 科目.問題ALLc
                Setふせん(q.問題ID, True)
            Next
        End If
    End Sub
End Class

''' <summary>Comments per question (rows ID, Comment; the コメント wrapper reads the same table).</summary>
Public Class コメントc
    Inherits 問題別データc
    Public Sub New(ByVal 科目 As 科目)
        MyBase.New(科目, "Comment", "Comment", GetType(String))
    End Sub
    Public ReadOnly Property DataTable_コメントデータ As DataTable
        Get
            Return DataTable
        End Get
    End Property
    Public Function Getコメント(ByVal 問題ID As Integer) As String
        Return NothingToAnyValue(Of String)(Get値(問題ID), "")
    End Function
    Public Sub Setコメント(ByVal 問題ID As Integer, ByVal コメント As String)
        Set値(問題ID, If(コメント = "", Nothing, コメント))
    End Sub
    Public Sub DeleteコメントALL()
        全削除()
    End Sub
End Class

''' <summary>The last judging result per question (True = correct).</summary>
Public Class LearningResults
    Inherits 問題別データc
    Public Sub New(ByVal 科目 As 科目)
        MyBase.New(科目, "LearningResult", "Result", GetType(Boolean))
    End Sub
End Class

''' <summary>The user's own settings.</summary>
Public Class PersonalSettings
    Public Property SoundOFF As Boolean
        Get
            Return CBool(GetRegistry(サブキー区分.CurrentUser_Dalrorio, "SoundOFF", False))
        End Get
        Set(value As Boolean)
            SetRegistry(サブキー区分.CurrentUser_Dalrorio, "SoundOFF", value)
        End Set
    End Property
End Class

Public Class Staff
    Public Property StaffID As String
    Public Property StaffPassword As String
    Public Property StaffName As String
    Public Property Administrator As Boolean
End Class

''' <summary>One subject's result of the start-up skill check (AdminData\TestResultSummryItem.xml).</summary>
<Runtime.Serialization.DataContract>
Public Class TestResultSummryItem
    <Runtime.Serialization.DataMember> Public Property 科目ID As String
End Class

''' <summary>Screen size of the primary screen.</summary>
Public Class 画面情報
    Public Shared ReadOnly Property 幅 As Integer
        Get
            Return Screen.PrimaryScreen.Bounds.Width
        End Get
    End Property
    Public Shared ReadOnly Property 高さ As Integer
        Get
            Return Screen.PrimaryScreen.Bounds.Height
        End Get
    End Property
    Public Shared ReadOnly Property タスクバーの高さ As Integer
        Get
            Return Screen.PrimaryScreen.Bounds.Height - Screen.PrimaryScreen.WorkingArea.Height
        End Get
    End Property
End Class

''' <summary>
''' Window helpers (a module: callers also use them unqualified). user32 is not to be had here, so they work on this program's own windows: a
''' window class is a form's Name or type name among the open forms.
''' </summary>
Public Module API
    Private Function ウィンドウ(ByVal クラス名 As String) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = クラス名 OrElse f.GetType.Name = クラス名)
    End Function

    Public Function 指定したウィンドウクラスが起動しているか判定(ByVal クラス名 As String) As Boolean
        Return ウィンドウ(クラス名) IsNot Nothing
    End Function

    Public Function ウィンドウをアクティブにする(ByVal クラス名 As String) As Boolean
        Dim f = ウィンドウ(クラス名)
        If f Is Nothing Then Return False
        f.Activate()
        Return True
    End Function

    Public Function ウィンドウをアクティブにする(ByVal hWnd As IntPtr) As Boolean
        Dim f = TryCast(Control.FromHandle(hWnd), Form)
        If f Is Nothing Then Return False
        f.Activate()
        Return True
    End Function

    Public Function ウィンドウクラスがアクティブかどうか(ByVal クラス名 As String) As Boolean
        Dim f = ウィンドウ(クラス名)
        Return f IsNot Nothing AndAlso Form.ActiveForm Is f
    End Function

    Public Function ウィンドウのタイトルを取得する(ByVal クラス名 As String) As String
        Dim f = ウィンドウ(クラス名)
        Return If(f Is Nothing, "", f.Text)
    End Function

    Public Function ウィンドウのハンドルを取得する() As Long
        Return If(Form.ActiveForm Is Nothing, 0, Form.ActiveForm.Handle.ToInt64)
    End Function

    Public Sub ウィンドウの位置とサイズの変更(ByVal クラス名 As String, ByVal 位置 As Point, ByVal サイズ As Size)
        Dim f = ウィンドウ(クラス名)
        If f IsNot Nothing Then f.Bounds = New Rectangle(位置, サイズ)
    End Sub

    Public Sub コントロールメニューを無効にする(ByVal クラス名 As String)
        Dim f = ウィンドウ(クラス名)
        If f IsNot Nothing Then f.ControlBox = False
    End Sub

    ''' <summary>There is no taskbar under this desktop; these keep the setting only.</summary>
    Public Property タスクバーが表示されている As Boolean = True

    Public Sub タスクバー表示()
        タスクバーの表示非表示(True)
    End Sub

    Public Sub タスクバーの表示非表示(ByVal 表示 As Boolean)
        タスクバーが表示されている = 表示
    End Sub
End Module

''' <summary>The blobs listed from the storage (container URL, blob name, local file).</summary>
Public Class ブロブリスト
    Inherits List(Of BlobAndFile)
End Class

''' <summary>A temporary DalrorioUniqueKey of the staff (HKCU TempDalrorioUniqueKey, JSON list).</summary>
<Runtime.Serialization.DataContract>
Public Class TempDalrorioUniqueKey
    <Runtime.Serialization.DataMember> Public Property Key As String
    <Runtime.Serialization.DataMember> Public Property IsCurrentKey As Boolean
End Class
