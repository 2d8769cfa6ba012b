Imports Microsoft.Office.Interop

''' <summary>
''' Word/Excel/PowerPoint の操作 (IApp操作), after Access操作: start or attach the program, open the question
''' file from 既定のフォルダ (or ResourceCorrect), close it between questions, place the window, save.
''' The Application object is kept in Office構造.App and used late-bound.
''' </summary>
Public MustInherit Class Office操作基本
    Implements IApp操作

    ''' <summary>
    ''' The 構造 that holds the Application object. The operation class keeps no copy of its own, so
    ''' App read here, App set by 起動 and App used by the checks made from that 構造 are always the
    ''' same object.
    ''' </summary>
    Private ReadOnly m_IOffice構造 As Office構造
    Public Sub New(ByVal IOffice構造 As Office構造)
        m_IOffice構造 = IOffice構造
    End Sub
    Public Property App As Object
        Get
            Return m_IOffice構造.App
        End Get
        Set(ByVal Value As Object)
            m_IOffice構造.App = Value
        End Set
    End Property

    Protected MustOverride ReadOnly Property プロセス名 As String
    Protected MustOverride ReadOnly Property ウィンドウクラス As String
    Protected MustOverride ReadOnly Property ProgID As String
    Protected MustOverride Function Application作成() As Object
    Protected MustOverride Sub ファイルを開く(ByVal パス As String)
    Protected MustOverride ReadOnly Property 開いているファイル As IEnumerable
    Protected MustOverride ReadOnly Property アクティブなファイル As Object

    ''' <summary>
    ''' Each start first runs 終了処理, which closes the files without saving, quits, kills a leftover
    ''' process and shows the taskbar. So a restart always begins with a new process instead of
    ''' reusing the old one.
    ''' </summary>
    Public Function 起動() As Object
        終了処理()
        ' With this Dalrorio flag set, the Application is made late-bound from the ProgID string
        ' instead of through the interop type in Application作成.
        If Dalrorio.Office起動時に型のキャストをしない Then
            App = CreateObject(ProgID)
        Else
            App = Application作成()
        End If
        ' App is Object, so Visible and every later member call on it are resolved at run time.
        App.Visible = True
        API.コントロールメニューを無効にする(ウィンドウクラス)
        Return App
    End Function
    ''' <summary>
    ''' Checks only that App holds a reference; the process itself is not queried.
    ''' </summary>
    Private Function 起動しているか() As Boolean
        Return App IsNot Nothing
    End Function
    ''' <summary>
    ''' Errors from closing or quitting are swallowed. This lets the steps below (clearing App,
    ''' killing the process, showing the taskbar) still run when Office no longer answers.
    ''' </summary>
    Private Sub 終了処理()
        Try
            If 起動しているか() Then
                ファイルをすべて閉じる()
                App.Quit()
            End If
        Catch ex As Exception
        End Try
        App = Nothing
        ' Runs after a normal Quit as well, so a process of this name that is still alive is
        ' killed.
        Office強制終了()
        API.タスクバー表示()
    End Sub
    Private Sub ファイルをすべて閉じる()
        If Not 起動しているか() Then Exit Sub
        ' The collection is copied to a list first because each Close removes an item from the
        ' live collection. Setting Saved = True marks the file as unchanged, so Close does not
        ' stop to ask about saving. A failing file does not stop the loop for the others.
        For Each f In 開いているファイル.Cast(Of Object).ToList()
            Try
                f.Saved = True
                f.Close()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub 前準備() Implements IApp操作.前準備
        起動()
    End Sub
    Public Sub 再起動() Implements IApp操作.再起動
        起動()
    End Sub
    Public Sub 終了() Implements IApp操作.終了
        終了処理()
    End Sub
    Public Sub 問題表示準備() Implements IApp操作.問題表示準備
        ファイルをすべて閉じる()
    End Sub
    ''' <summary>
    ''' The program is restarted when nothing is running or when the question asks for a restart. A
    ''' Nothing or empty file name only brings the window forward. Otherwise the path is the folder
    ''' plus "\" plus the name, e.g. "q1.docx" opens &lt;ResourceCorrect&gt;\q1.docx when 正解を開く is
    ''' True. Errors are logged and not rethrown.
    ''' </summary>
    Public Sub 問題表示(ByVal 問題ファイル As String, ByVal 課題ファイル As String, ByVal 再起動する As Boolean, ByVal 正解を開く As Boolean) Implements IApp操作.問題表示
        Try
            If Not 起動しているか() OrElse 再起動する Then 起動()
            If 問題ファイル IsNot Nothing AndAlso 問題ファイル <> "" Then
                If 正解を開く Then
                    ファイルを開く(Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & 問題ファイル)
                Else
                    ファイルを開く(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & 問題ファイル)
                End If
            End If
            Appアクティブ()
        Catch ex As Exception
            Dalrorio.エラーを記録する(ex, "")
        End Try
    End Sub

#Region "ファイル操作"
    Public Sub 現在開いているファイルを上書き保存() Implements IApp操作.現在開いているファイルを上書き保存
        アクティブなファイル.Save()
    End Sub
    ''' <summary>
    ''' The file is saved in place first so that the copy has the latest changes. The open file
    ''' keeps its own path, and ファイルパス only receives a copy.
    ''' </summary>
    Public Sub 現在開いているファイルを保存(ByVal ファイルパス As String) Implements IApp操作.現在開いているファイルを保存
        現在開いているファイルを上書き保存()
        FileCopy(アクティブなファイル.FullName, ファイルパス)
    End Sub
    Public Sub 現在開いているファイルをReosurceとして保存(ByVal ファイル名 As String) Implements IApp操作.現在開いているファイルをReosurceとして保存
        現在開いているファイルを保存(Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & ファイル名)
    End Sub
    Public Sub 現在開いているファイルをReosurceCorrectとして保存(ByVal ファイル名 As String) Implements IApp操作.現在開いているファイルをReosurceCorrectとして保存
        現在開いているファイルを保存(Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & ファイル名)
    End Sub
    Public Sub 現在開いているファイルのプロパティを削除() Implements IApp操作.現在開いているファイルのプロパティを削除
        アクティブなファイル.RemoveDocumentInformation(99) 'wdRDIAll / xlRDIAll / ppRDIAll
    End Sub
#End Region

#Region "App配置"
    ''' <summary>
    ''' Order matters here. The taskbar is shown or hidden first, then the window takes the full
    ''' screen width and the height GetAppの高さ gives for the same two flags, and only then is the
    ''' question form placed.
    ''' </summary>
    Public Sub App配置(ByRef frm_問題 As Form, ByVal タスクバー表示 As Boolean, ByVal 問題文を最大化 As Boolean) Implements IApp操作.App配置
        Try
            API.タスクバーの表示非表示(タスクバー表示)
            App配置(0, 0, 画面情報.幅, Dalrorio.GetAppの高さ(タスクバー表示, 問題文を最大化))
            Dalrorio.問題フォームを配置(タスクバー表示, 問題文を最大化)
        Catch ex As Exception
            Dalrorio.エラーを記録する(ex, "")
        End Try
    End Sub
    Public Sub App配置(ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer) Implements IApp操作.App配置
        ウィンドウ配置(ウィンドウクラス, X, Y, W, H)
    End Sub
    ''' <summary>
    ''' Shared so that PowerPoint操作 can place its Excel window by class. The control menu is
    ''' disabled again after every move, and failures are ignored.
    ''' </summary>
    Protected Shared Sub ウィンドウ配置(ByVal クラス As String, ByVal X As Integer, ByVal Y As Integer, ByVal W As Integer, ByVal H As Integer)
        Try
            API.ウィンドウの位置とサイズの変更(クラス, New Point(X, Y), New Size(W, H))
            API.コントロールメニューを無効にする(クラス)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The window is found by its class name, not through the App object.
    ''' </summary>
    Public Sub Appアクティブ() Implements IApp操作.Appアクティブ
        API.ウィンドウをアクティブにする(ウィンドウクラス)
    End Sub
#End Region

    ''' <summary>"True" while Office shows a dialog, the busy message while it rejects calls, else "".</summary>
    Public Function ダイアログチェック() As String Implements IApp操作.ダイアログチェック
        ' Both checks run. When Office is busy, the busy message replaces the "True" set by the
        ' dialog check.
        Dim Check As String = ""
        ' A NUIDialog window with this title is not counted as a dialog.
        If API.指定したウィンドウクラスが起動しているか判定("NUIDialog") AndAlso Not API.ウィンドウのタイトルを取得する("NUIDialog") = "ここに文字を入力してください" Then
            Check = True 'ダイアログ起動中
        End If
        If 起動しているか() Then
            Try
                ' Reading any property is enough. While Office rejects calls, the read throws, and
                ' the catch below turns that into the message.
                Dim v = App.Visible
            Catch ex As Exception
                If ex.Message Like "呼び出し先が呼び出しを拒否しました*" OrElse ex.HResult = -2147418111 Then 'RPC_E_CALL_REJECTED
                    Check = CommonCode.GetResourceString("r161202191647009", "IxleTia.LocalizeResourceString")
                End If
            End Try
        End If
        Return Check
    End Function

    ''' <summary>
    ''' One process, the one 起動プロセスの取得 returns, is killed, and the call waits until it has exited.
    ''' </summary>
    Public Sub Office強制終了() Implements IApp操作.Office強制終了
        If CommonCode.起動中のプロセス数(プロセス名) <> 0 Then
            Dim プロセス As Process = CommonCode.起動プロセスの取得(プロセス名)
            プロセス.Kill()
            プロセス.WaitForExit()
        End If
    End Sub
End Class

Public Class Word操作
    Inherits Office操作基本
    Public Sub New(ByVal IOffice構造 As Office構造)
        MyBase.New(IOffice構造)
    End Sub
    Protected Overrides ReadOnly Property プロセス名 As String = "WINWORD"
    Protected Overrides ReadOnly Property ウィンドウクラス As String = "OpusApp"
    Protected Overrides ReadOnly Property ProgID As String = "Word.Application"
    Protected Overrides Function Application作成() As Object
        Return New Word.Application
    End Function
    Protected Overrides Sub ファイルを開く(ByVal パス As String)
        ' The call is late-bound through App, so it works the same whether App came from
        ' CreateObject or from the interop class.
        App.Documents.Open(パス)
    End Sub
    Protected Overrides ReadOnly Property 開いているファイル As IEnumerable
        Get
            Return App.Documents
        End Get
    End Property
    Protected Overrides ReadOnly Property アクティブなファイル As Object
        Get
            Return App.ActiveDocument
        End Get
    End Property
End Class

Public Class Excel操作
    Inherits Office操作基本
    Public Sub New(ByVal IOffice構造 As Office構造)
        MyBase.New(IOffice構造)
    End Sub
    Protected Overrides ReadOnly Property プロセス名 As String = "EXCEL"
    Protected Overrides ReadOnly Property ウィンドウクラス As String = "XLMAIN"
    Protected Overrides ReadOnly Property ProgID As String = "Excel.Application"
    Protected Overrides Function Application作成() As Object
        Return New Excel.Application
    End Function
    Protected Overrides Sub ファイルを開く(ByVal パス As String)
        App.Workbooks.Open(パス)
    End Sub
    Protected Overrides ReadOnly Property 開いているファイル As IEnumerable
        Get
            Return App.Workbooks
        End Get
    End Property
    Protected Overrides ReadOnly Property アクティブなファイル As Object
        Get
            Return App.ActiveWorkbook
        End Get
    End Property
End Class

''' <summary>PowerPoint, and the Excel that a PowerPoint question opens beside it (PowerPoint設定.Excel起動).</summary>
Public Class PowerPoint操作
    Inherits Office操作基本
    ''' <summary>
    ''' A second Excel, separate from App. 終了処理 and ファイルをすべて閉じる do not touch it; only Excel終了 quits
    ''' it.
    ''' </summary>
    Private m_ExcelApp As Excel.Application
    Public Sub New(ByVal IOffice構造 As Office構造)
        MyBase.New(IOffice構造)
    End Sub
    Protected Overrides ReadOnly Property プロセス名 As String = "POWERPNT"
    Protected Overrides ReadOnly Property ウィンドウクラス As String = "PPTFrameClass"
    Protected Overrides ReadOnly Property ProgID As String = "PowerPoint.Application"
    Protected Overrides Function Application作成() As Object
        Return New PowerPoint.Application
    End Function
    Protected Overrides Sub ファイルを開く(ByVal パス As String)
        App.Presentations.Open(パス)
    End Sub
    Protected Overrides ReadOnly Property 開いているファイル As IEnumerable
        Get
            Return App.Presentations
        End Get
    End Property
    Protected Overrides ReadOnly Property アクティブなファイル As Object
        Get
            Return App.ActivePresentation
        End Get
    End Property

    ''' <summary>
    ''' Any earlier Excel is quit first, so only one is held at a time.
    ''' </summary>
    Public Sub Excel起動()
        Excel終了()
        m_ExcelApp = New Excel.Application
        m_ExcelApp.Visible = True
    End Sub
    ''' <summary>
    ''' Uses the same size as the main window in App配置 and the fixed Excel window class.
    ''' </summary>
    Public Sub Excelの配置(ByVal タスクバー表示 As Boolean, ByVal 問題文を最大化 As Boolean)
        ウィンドウ配置("XLMAIN", 0, 0, 画面情報.幅, Dalrorio.GetAppの高さ(タスクバー表示, 問題文を最大化))
    End Sub
    ''' <summary>
    ''' Excel起動 must run first; until then m_ExcelApp is Nothing.
    ''' </summary>
    Public Sub Excelファイルを開く(ByVal パス As String)
        m_ExcelApp.Workbooks.Open(パス)
    End Sub
    ''' <summary>
    ''' Quit errors are ignored so the field is always cleared and the next Excel起動 starts fresh.
    ''' </summary>
    Public Sub Excel終了()
        If m_ExcelApp Is Nothing Then Exit Sub
        Try
            m_ExcelApp.Quit()
        Catch ex As Exception
        End Try
        m_ExcelApp = Nothing
    End Sub
End Class
