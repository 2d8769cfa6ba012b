''' <summary>
''' Drives a Microsoft Access instance over COM for the exercise screens. It starts MSACCESS.EXE as
''' its own process, attaches to it with GetObject, places and locks its main window, opens a
''' problem or answer database, and saves by copying the open database file. The Access Application
''' is held in the Office構造 given to the constructor, and every member that uses App reads it
''' through the App property. 起動 and 終了 form a pair: 起動 kills any running MSACCESS process and
''' lowers the current-user security or trust-bar registry value, recording the earlier value in
''' AccessSecurity.ini, and 終了 kills the process and writes that value back. Most Access calls
''' swallow their exceptions, so a missing or busy Access leaves the caller running.
''' </summary>
Public Class Access操作
    Implements IApp操作

    Protected ShowInTaskBarCheck As Boolean = False
    ''' <summary>
    ''' Holds the Application for this class; App reads and writes its App member and keeps no copy
    ''' of its own.
    ''' </summary>
    Private m_IOffice構造 As Office構造

    ''' <summary>
    ''' Private, so an instance can only be built with an Office構造 to hold the Application.
    ''' </summary>
    Private Sub New()

    End Sub
    Public Sub New(ByVal IOffice構造 As Office構造)
        m_IOffice構造 = IOffice構造
    End Sub


    Public Property App() As Microsoft.Office.Interop.Access.Application
        Get
            Return m_IOffice構造.App
        End Get
        Set(ByVal Value As Microsoft.Office.Interop.Access.Application)
            m_IOffice構造.App = Value
        End Set
    End Property
#Region "ファイル操作"
    Public Sub 現在開いているファイルのプロパティを削除() Implements IApp操作.現在開いているファイルのプロパティを削除

    End Sub


    ''' <summary>
    ''' Copies the open database's file on disk (CurrentDb.Name is its full path) rather than using
    ''' an Access save command, so the database stays open in Access.
    ''' </summary>
    Public Sub 現在開いているファイルをReosurceとして保存(ByVal ファイル名 As String) Implements IApp操作.現在開いているファイルをReosurceとして保存
        Dim コピー元ファイル名 As String
        コピー元ファイル名 = App.CurrentDb.Name
        ' For example, if GetPath gives "C:\R" and ファイル名 is "q1.accdb", the target is
        ' "C:\R\q1.accdb".
        FileCopy(コピー元ファイル名, Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & ファイル名)
    End Sub
    ''' <summary>
    ''' Targets the ResourceCorrect folder, the same folder 問題表示 opens from when 正解を開く is True.
    ''' </summary>
    Public Sub 現在開いているファイルをReosurceCorrectとして保存(ByVal ファイル名 As String) Implements IApp操作.現在開いているファイルをReosurceCorrectとして保存
        Dim コピー元ファイル名 As String
        コピー元ファイル名 = App.CurrentDb.Name
        FileCopy(コピー元ファイル名, Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & ファイル名)
    End Sub
    ''' <summary>
    ''' ファイルパス is the full destination path; no folder is put in front of it.
    ''' </summary>
    Public Sub 現在開いているファイルを保存(ByVal ファイルパス As String) Implements IApp操作.現在開いているファイルを保存
        Dim コピー元ファイル名 As String
        コピー元ファイル名 = App.CurrentDb.Name
        FileCopy(コピー元ファイル名, ファイルパス)
    End Sub

    Public Sub 現在開いているファイルを上書き保存() Implements IApp操作.現在開いているファイルを上書き保存

    End Sub

#End Region

    ''' <summary>
    ''' Setup and restart share one path, because 起動 always shuts down any existing Access first.
    ''' </summary>
    Public Sub 前準備() Implements IApp操作.前準備
        起動()
    End Sub
    Public Sub 再起動() Implements IApp操作.再起動
        起動()
    End Sub

    ''' <summary>
    ''' The ini path must match the one 起動 passes, or the recorded registry value is not found and
    ''' OffValue is written instead.
    ''' </summary>
    Public Sub 終了() Implements IApp操作.終了
        終了処理()
        セキュリティの設定_学習終了時(Dalrorio.GetPath(DalrorioPath.AdminSubjectData, "") & "\AccessSecurity.ini")
    End Sub
    ''' <summary>
    ''' Kills the process rather than quitting through COM. WaitForExit blocks until the process is
    ''' gone, so a later GetObject in 起動 does not attach to the dying instance.
    ''' </summary>
    Private Sub 終了処理()
        Try
            If Accessがすでに起動しているか() Then
                Dim プロセス As System.Diagnostics.Process
                プロセス = CommonCode.起動プロセスの取得("MSACCESS")
                プロセス.Kill()
                プロセス.WaitForExit()
                既定のパスをリセット()
                App = Nothing
            End If
        Catch ex As Exception
        End Try
        ' App is cleared and the taskbar shown even when no Access was running or the kill threw.
        App = Nothing
        API.タスクバー表示()
    End Sub
    ''' <summary>
    ''' Open objects are closed first, without saving, and then the database itself.
    ''' </summary>
    Public Sub 問題表示準備() Implements IApp操作.問題表示準備
        カレントオブジェクトをすべて閉じる()
        データベースを閉じる()
    End Sub
    ''' <summary>
    ''' Access is started when none is running, or when 再起動する asks for a restart. An empty or
    ''' Nothing 問題ファイル leaves Access with no database, but it is still brought to the front.
    ''' </summary>
    Public Sub 問題表示(問題ファイル As String, 課題ファイル As String, _
                        再起動する As Boolean, _
                        ByVal 正解を開く As Boolean) Implements IApp操作.問題表示
        Try

            'Appの準備
            If Not Accessがすでに起動しているか() Then
                起動()
            Else
                If 再起動する Then
                    起動()
                End If
            End If
            '作業ウィンドウを閉じる
            作業ウィンドウを閉じる()

            'ファイルを開く
            If Not 問題ファイル Is Nothing AndAlso 問題ファイル <> "" Then
                ' For example, 問題ファイル "q1.accdb" opens ResourceCorrect\q1.accdb when 正解を開く is
                ' True, and otherwise 既定のフォルダ\q1.accdb.
                If 正解を開く Then
                    Me.データベースを開く(Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & 問題ファイル)
                Else
                    Me.データベースを開く(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & 問題ファイル)
                End If
            End If

            Appアクティブ()

        Catch ex As Exception
            Dalrorio.エラーを記録する(ex, "")
        End Try

    End Sub

#Region "App配置"
    ''' <summary>
    ''' The taskbar is toggled before the height is computed, because GetAppの高さ depends on whether
    ''' the taskbar shows. Access then fills the full screen width from the top-left corner.
    ''' </summary>
    Public Sub App配置(ByRef frm_問題 As System.Windows.Forms.Form, _
                        ByVal タスクバー表示 As Boolean, _
                        ByVal 問題文を最大化 As Boolean) Implements IApp操作.App配置
        Try


            'タスクバーの表示非表示
            Call API.タスクバーの表示非表示(タスクバー表示)
            'Appのサイズ変更
            App配置(0, 0, 画面情報.幅, Dalrorio.GetAppの高さ(タスクバー表示, 問題文を最大化))
            '問題フォームのサイズ変更と位置変更
            Call Dalrorio.問題フォームを配置(タスクバー表示, 問題文を最大化)

        Catch ex As Exception
            Call Dalrorio.エラーを記録する(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' acCmdAppRestore takes Access out of the maximized state so the later move and resize take
    ''' effect. The window is found by its class name "OMain".
    ''' </summary>
    Public Sub App配置(ByVal X As Integer, ByVal Y As Integer, _
                           ByVal W As Integer, ByVal H As Integer) Implements IApp操作.App配置


        Try
            'Appに元に戻すコマンドを送る
            App.RunCommand(Microsoft.Office.Interop.Access.AcCommand.acCmdAppRestore)
            'ウィンドウの位置とサイズを変更
            Dim nLeft As New System.Drawing.Point(X, Y)
            Dim nSize As New System.Drawing.Size(W, H)
            ' The control menu is disabled after sizing, so the user cannot maximize, minimize or
            ' close the placed window.
            API.ウィンドウの位置とサイズの変更("OMain", nLeft, nSize)
            '各種ボタン、最大化、最小化を無効
            API.コントロールメニューを無効にする("OMain")
        Catch
            'どうしようもない
        End Try
    End Sub
    Public Sub Appアクティブ() Implements IApp操作.Appアクティブ
        API.ウィンドウをアクティブにする("OMain")
    End Sub
#End Region

    ''' <summary>
    ''' Returns "" when no dialog is detected. Dialog detection runs only when a version name is
    ''' known and AccessVersion is at least 3. A NUIDialog window counts unless its title is the
    ''' given prompt text.
    ''' </summary>
    Public Function ダイアログチェック() As String Implements IApp操作.ダイアログチェック
        Dim Check As String = ""
        'クラス名チェック用APIをつかう
        If Not Dalrorio.ClientPC.AccessVersionName = "" AndAlso Not Dalrorio.ClientPC.AccessVersion < 3 Then
            'ダイアログが起動している、というかクラス名が取得できていたら
            If API.指定したウィンドウクラスが起動しているか判定("bosa_sdm_Microsoft Office Word " + Dalrorio.ClientPC.AccessVersionName) _
                Or (API.指定したウィンドウクラスが起動しているか判定("NUIDialog") _
                   AndAlso Not API.ウィンドウのタイトルを取得する("NUIDialog") = "ここに文字を入力してください") Then
                ' Assigning True to the String stores the text "True", so callers must check for a
                ' non-empty result.
                Check = True 'ダイアログ起動中
            End If
        End If

        If Accessがすでに起動しているか() Then
            Try
            Catch ex As Exception
                If ex.Message Like "呼び出し先が呼び出しを拒否しました*" _
                    OrElse ex.HResult = -2147418111 Then 'RPC_E_CALL_REJECTED
                    Check = CommonCode.GetResourceString("r161202191647009", "IxleTia.LocalizeResourceString")
                End If
            End Try
        End If
        Return Check
    End Function
    ''' <summary>
    ''' Private but bound to the interface, so it is reached only through IApp操作. It does nothing
    ''' when no MSACCESS process is counted.
    ''' </summary>
    Private Sub Office強制終了() Implements IApp操作.Office強制終了
        If CommonCode.起動中のプロセス数("MSACCESS") <> 0 Then
            Dim プロセス As System.Diagnostics.Process
            プロセス = CommonCode.起動プロセスの取得("MSACCESS")
            プロセス.Kill()
            プロセス.WaitForExit()
        End If
    End Sub
    ''' <summary>
    ''' Order matters: old Access is killed, security is lowered, and the default folder is written
    ''' to the registry, all before the new process starts and reads them.
    ''' </summary>
    Public Function 起動() As Microsoft.Office.Interop.Access.Application
        終了処理()
        セキュリティの設定_学習開始時(Dalrorio.GetPath(DalrorioPath.AdminSubjectData, "") & "\AccessSecurity.ini")
        Dim AccessApp As Microsoft.Office.Interop.Access.Application
        Dim 標準のディレクトリ As String
        標準のディレクトリ = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "")
        If Dalrorio.ClientPC.AccessVersionName <> "" Then
            ' Only written when a version name is known, because the registry key path is built
            ' from it.
            CommonCode.レジストリ書き込み("Software\Microsoft\Office\" & Dalrorio.ClientPC.AccessVersionName & "\Access\Settings", "Default Database Directory", 標準のディレクトリ, レジストリ種別.CurrentUser) '必ず必要
        End If


        Dim AccessProcess As System.Diagnostics.Process
        Dim Time As Single
        Dim StartCount As Integer
        ' A single unstructured handler covers the process start, GetObject and the steps after
        ' it.
        On Error GoTo L0
        AccessProcess = New System.Diagnostics.Process
        AccessProcess.StartInfo.FileName = "MSACCESS.EXE"
        AccessProcess.Start()
        ' WaitForInputIdle waits for the UI only; the COM object may not be reachable yet, which
        ' is why GetObject is retried.
        AccessProcess.WaitForInputIdle()

        Dim エラー番号 As Integer = 1
        AccessApp = GetObject(Class:="Access.Application")
        エラー番号 = 0 '成功エラー
        API.コントロールメニューを無効にする("OMain")
        App = AccessApp
        起動 = AccessApp
        Exit Function
L0:
        ' StartCount starts at 0 and goes up on each GetObject failure. Failures 1 to 19 wait and
        ' retry, and the 20th throws, giving 20 attempts and about 9.5 seconds of waiting.
        If (エラー番号 = 1) Then
            StartCount = StartCount + 1
            If (StartCount < 20) Then
                Time = DateAndTime.Timer
                ' Busy-waits for half a second on the Timer value.
                Do Until DateAndTime.Timer - Time > 0.5
                Loop
                ' Resume re-runs the statement that raised the error, which is the GetObject call.
                Resume
            Else
                Throw New System.ArgumentException("GetObjectに失敗しました")
            End If
        Else    'GetObjectの際の通常のエラー
            Throw New System.ArgumentException("GetObjectの際の通常のエラーです")
        End If
    End Function


    ''' <summary>
    ''' Strips one trailing semicolon: "SELECT * FROM T;" becomes "SELECT * FROM T". ";;" becomes
    ''' ";", and "x; " keeps its semicolon because the last character is a space.
    ''' </summary>
    Public Function SQL文よりセミコロン削除(ByVal SQL文 As String) As String
        If Right(SQL文, 1) = ";" Then
            SQL文よりセミコロン削除 = Left(SQL文, Len(SQL文) - 1)
        Else
            SQL文よりセミコロン削除 = SQL文
        End If
    End Function

    ''' <summary>
    ''' Closes the active object without saving, and repeats while SysCmd reports the current object
    ''' in a non-zero state. With no database open the first call throws and the loop ends silently.
    ''' </summary>
    Public Sub カレントオブジェクトをすべて閉じる()
        Try
            Dim ObjType As Microsoft.Office.Interop.Access.AcObjectType = App.CurrentObjectType
            Dim ObjName As String = App.CurrentObjectName
            Do While CInt(App.SysCmd(Microsoft.Office.Interop.Access.AcSysCmdAction.acSysCmdGetObjectState, ObjType, ObjName)) <> 0
                App.DoCmd.Close(, , Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
                ObjType = App.CurrentObjectType
                ObjName = App.CurrentObjectName
            Loop
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds a hidden, unsaved form bound to テーブル名, with one control of the given type bound to
    ''' フィールド名 at left 1000 and top 100 in Access units.
    ''' </summary>
    Public Function フィールドプロパティ判定用フォーム作成(ByVal コントロールタイプ As Microsoft.Office.Interop.Access.AcControlType, ByVal フィールド名 As String, ByVal テーブル名 As String) As Microsoft.Office.Interop.Access.Form
        Dim frmA1 As Microsoft.Office.Interop.Access.Form
        frmA1 = App.CreateForm
        frmA1.RecordSource = テーブル名
        Dim ctlA As Microsoft.Office.Interop.Access.Control
        Dim FieldLeft As Integer = 1000
        Dim FieldTop As Integer = 100

        ctlA = App.CreateControl(frmA1.Name, コントロールタイプ, Microsoft.Office.Interop.Access.AcSection.acDetail, "", フィールド名, FieldLeft, FieldTop)
        frmA1.Visible = False
        Return frmA1
    End Function
    ''' <summary>
    ''' Controls are stacked 100 apart. FieldTop starts at 0 and is raised before each use, so three
    ''' fields get tops 100, 200 and 300. An empty list gives UBound -1 and no controls.
    ''' </summary>
    Public Function フィールドプロパティ判定用フォーム作成(ByVal コントロールタイプ As Microsoft.Office.Interop.Access.AcControlType, ByVal テーブル名 As String, ByVal ParamArray フィールド名() As String) As Microsoft.Office.Interop.Access.Form
        Dim frmA1 As Microsoft.Office.Interop.Access.Form
        frmA1 = App.CreateForm
        frmA1.RecordSource = テーブル名

        Dim FieldLeft As Integer = 1000
        Dim FieldTop As Integer
        For i As Integer = 0 To UBound(フィールド名)
            FieldTop = FieldTop + 100
            App.CreateControl(frmA1.Name, コントロールタイプ, Microsoft.Office.Interop.Access.AcSection.acDetail, "", フィールド名(i), FieldLeft, FieldTop)
        Next
        frmA1.Visible = False
        Return frmA1
    End Function

#Region "セキュリティ/信頼の表示"
    ''' <summary>
    ''' For AccessVersion 2 or higher the Trust Center TrustBar value is set to 1. For older
    ''' versions the Access Security Level value is set to 1.
    ''' </summary>
    Private Sub セキュリティの設定_学習開始時(ByVal テキストファイルのパス As String)
        'http://support.microsoft.com/kb/826505/ja

        ''レジストリ
        'キー名
        'HKEY_CURRENT_USER\Software\Microsoft\Office\数字\Excel\Security\AccessVBOM 
        'ACCESS VBA マクロ セキュリティ 
        'HKEY_CURRENT_USER\Software\Microsoft\Office\数字\Access\Security\Level
        '数字 = 版数
        Dim RegKey As String = ""
        Dim RegName As String = ""
        Dim OnValue As Integer
        Dim OffValue As Integer
        If Dalrorio.ClientPC.AccessVersionName <> "" Then
            If Not Dalrorio.ClientPC.AccessVersion < 2 Then
                RegKey = "Software\Microsoft\Office\" & Dalrorio.ClientPC.AccessVersionName & "\Common\TrustCenter"
                RegName = "TrustBar"
                OnValue = 1
                OffValue = 0
            Else
                RegKey = "Software\Microsoft\Office\" & Dalrorio.ClientPC.AccessVersionName & "\Access\Security"
                RegName = "Level"
                OnValue = 1 'セキュリティ無効
                OffValue = 2 '高 無効
            End If

            Try

                ' The original value is recorded only when the file is missing, so repeated starts
                ' without a 終了 keep the first original. A missing registry value is recorded as
                ' OffValue.
                If Dir(テキストファイルのパス) = "" Then
                    Dim レジストリ読み込み As Integer = CommonCode.レジストリ読み込み(RegKey, RegName, OffValue, レジストリ種別.CurrentUser)
                    CommonCode.テキストファイルに書き込み({レジストリ読み込み.ToString}, テキストファイルのパス)
                End If
                CommonCode.レジストリ書き込み(RegKey, RegName, OnValue, レジストリ種別.CurrentUser)
            Catch ex As Exception

            End Try

        End If

    End Sub
    ''' <summary>
    ''' Mirrors the key choice in the start routine, so both routines must stay in step.
    ''' </summary>
    Private Sub セキュリティの設定_学習終了時(ByVal テキストファイルのパス As String)
        Dim RegKey As String = ""
        Dim RegName As String = ""
        Dim OnValue As Integer
        Dim OffValue As Integer
        If Dalrorio.ClientPC.AccessVersionName <> "" Then
            If Not Dalrorio.ClientPC.AccessVersion < 2 Then
                RegKey = "Software\Microsoft\Office\" & Dalrorio.ClientPC.AccessVersionName & "\Common\TrustCenter"
                RegName = "TrustBar"
                OnValue = 1
                OffValue = 0
            Else
                RegKey = "Software\Microsoft\Office\" & Dalrorio.ClientPC.AccessVersionName & "\Access\Security"
                RegName = "Level"
                OnValue = 1 'セキュリティ無効
                OffValue = 2 '高 無効
            End If

            Try
                Dim レジストリ書き込む値 As Integer
                ' Restores the recorded value when the file exists, and otherwise falls back to
                ' OffValue.
                If Dir(テキストファイルのパス) <> "" Then
                    レジストリ書き込む値 = CommonCode.テキストファイルを読み込み(テキストファイルのパス, False)
                Else
                    レジストリ書き込む値 = OffValue
                End If
                CommonCode.レジストリ書き込み(RegKey, RegName, レジストリ書き込む値, レジストリ種別.CurrentUser)

                ' The file is deleted after restoring, so the next start records the registry
                ' value afresh.
                If Dir(テキストファイルのパス) <> "" Then
                    Kill(テキストファイルのパス)
                End If
            Catch ex As Exception
                ' On any failure OffValue is written, so the registry is still set to a fixed
                ' value.
                CommonCode.レジストリ書き込み(RegKey, RegName, OffValue, レジストリ種別.CurrentUser)
                Dalrorio.エラーを記録する(ex, "")
            End Try

        End If


    End Sub
#End Region
#Region "データベースウィンドウ"

    ''' <summary>
    ''' Forms close before reports. The default acSaveYes saves design changes without prompting.
    ''' </summary>
    Public Sub すべてのデータベースオブジェクトを閉じる(Optional ByVal 保存モード As Microsoft.Office.Interop.Access.AcCloseSave = Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
        Try
            Call すべてのフォームを閉じる(保存モード)
            Call すべてのレポートを閉じる(保存モード)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub すべてのフォームを閉じる(Optional ByVal 保存モード As Microsoft.Office.Interop.Access.AcCloseSave = Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
        Dim frm As Microsoft.Office.Interop.Access.Form
        Try
            ' ToList takes a snapshot first, because each Close removes the form from App.Forms
            ' while it is being enumerated.
            For Each frm In App.Forms.Cast(Of Microsoft.Office.Interop.Access.Form).ToList()
                App.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, frm.Name, 保存モード)
            Next
        Catch ex As Exception
        End Try
    End Sub
    Public Sub すべてのレポートを閉じる(Optional ByVal 保存モード As Microsoft.Office.Interop.Access.AcCloseSave = Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
        Dim rpt As Microsoft.Office.Interop.Access.Report
        Try
            ' Snapshot for the same reason as the forms loop: closing shrinks App.Reports.
            For Each rpt In App.Reports.Cast(Of Microsoft.Office.Interop.Access.Report).ToList()
                App.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, rpt.Name, 保存モード)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closing a form that is not open, or any other Access error, is ignored.
    ''' </summary>
    Public Sub フォームを閉じる(ByVal フォーム名 As String, Optional ByVal 保存モード As Microsoft.Office.Interop.Access.AcCloseSave = Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)

        Try
            App.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, フォーム名, 保存モード)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub レポートを閉じる(ByVal レポート名 As String, Optional ByVal 保存モード As Microsoft.Office.Interop.Access.AcCloseSave = Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)

        Try
            App.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acReport, レポート名, 保存モード)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub テーブルを閉じる(テーブル名 As String, _
                                Optional ByVal 保存モード As Microsoft.Office.Interop.Access.AcCloseSave _
                                = Microsoft.Office.Interop.Access.AcCloseSave.acSaveYes)
        Try
            App.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acTable, テーブル名, 保存モード)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves only when the object state equals exactly 3; any other state, including 0 for a closed
    ''' table, skips the save.
    ''' </summary>
    Public Sub テーブルを保存する(ByVal テーブル名 As String)
        Try
            If App.SysCmd(Microsoft.Office.Interop.Access.AcSysCmdAction.acSysCmdGetObjectState, Microsoft.Office.Interop.Access.AcObjectType.acTable, テーブル名) = 3 Then
                App.DoCmd.Save(Microsoft.Office.Interop.Access.AcObjectType.acTable, テーブル名)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub フォームを保存する(ByVal フォーム名 As String)
        Try
            If App.SysCmd(Microsoft.Office.Interop.Access.AcSysCmdAction.acSysCmdGetObjectState, Microsoft.Office.Interop.Access.AcObjectType.acForm, フォーム名) = 3 Then
                App.DoCmd.Save(Microsoft.Office.Interop.Access.AcObjectType.acForm, フォーム名)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the form only when a database is open, the form's state is 0 and a form of that name
    ''' exists in AllForms. acFormPropertySettings leaves the data mode to the form's own
    ''' properties.
    ''' </summary>
    Public Sub フォームを開く(ByVal フォーム名 As String, _
                              ByVal ウィンドウモード As Microsoft.Office.Interop.Access.AcWindowMode, _
                              Optional ByVal 表示スタイル As Microsoft.Office.Interop.Access.AcFormView = Microsoft.Office.Interop.Access.AcFormView.acNormal)

        Try
            If データベースが開いているか() Then
                If App.SysCmd(Microsoft.Office.Interop.Access.AcSysCmdAction.acSysCmdGetObjectState, Microsoft.Office.Interop.Access.AcObjectType.acForm, フォーム名) = 0 Then

                    '存在する
                    If フォームクラス_存在するか(フォーム名) Then
                        '開く
                        App.DoCmd.OpenForm(FormName:=フォーム名, _
                                           View:=表示スタイル, _
                                           DataMode:=Microsoft.Office.Interop.Access.AcFormOpenDataMode.acFormPropertySettings, _
                                           WindowMode:=ウィンドウモード)
                    End If

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' A linear scan of the form names. If an exception occurs, the function returns False, the
    ''' Boolean default.
    ''' </summary>
    Public Function フォームクラス_存在するか(ByVal フォーム名 As String) As Boolean
        Try
            For Each Form As Microsoft.Office.Interop.Access.AccessObject In App.CurrentProject.AllForms
                If Form.Name = フォーム名 Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Applies the same three checks as フォームを開く. The default view is print preview.
    ''' </summary>
    Public Sub レポートを開く(ByVal レポート名 As String, _
                              ByVal ウィンドウモード As Microsoft.Office.Interop.Access.AcWindowMode, _
                              Optional ByVal 表示スタイル As Microsoft.Office.Interop.Access.AcView = Microsoft.Office.Interop.Access.AcView.acViewPreview)
        Try
            If データベースが開いているか() Then

                If App.SysCmd(Microsoft.Office.Interop.Access.AcSysCmdAction.acSysCmdGetObjectState, Microsoft.Office.Interop.Access.AcObjectType.acReport, レポート名) = 0 Then
                    '存在する
                    If レポートクラス_存在するか(レポート名) Then
                        '開く
                        App.DoCmd.OpenReport(ReportName:=レポート名, _
                                             View:=表示スタイル, _
                                             WindowMode:=ウィンドウモード)
                    End If

                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The same scan over AllReports; the loop variable name Form refers to a report entry here.
    ''' </summary>
    Public Function レポートクラス_存在するか(ByVal レポート名 As String) As Boolean
        Try
            For Each Form As Microsoft.Office.Interop.Access.AccessObject In App.CurrentProject.AllReports
                If Form.Name = レポート名 Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
        End Try
    End Function


#End Region
#Region "アプリケーション"
    ''' <summary>
    ''' Counts MSACCESS processes instead of asking COM, so an Access started outside this class
    ''' also counts.
    ''' </summary>
    Public Function Accessがすでに起動しているか() As Boolean
        Try
            Accessがすでに起動しているか = CommonCode.起動中のプロセス数("MSACCESS") > 0
        Catch ex As Exception
        End Try
    End Function
#End Region
#Region "データベースファイル"
    ''' <summary>
    ''' A path that does not exist is ignored silently.
    ''' </summary>
    Public Sub データベースを開く(ByVal ファイル名 As String)
        Try
            If System.IO.File.Exists(ファイル名) Then
                App.OpenCurrentDatabase(ファイル名)
                データベースウィンドウでのオブジェクトを選択する(Microsoft.Office.Interop.Access.AcObjectType.acTable)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub データベースウィンドウでのオブジェクトを選択する(ByVal オブジェクトタイプ As Microsoft.Office.Interop.Access.AcObjectType)
        Try

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Checks the default workspace only. If App is Nothing the exception is swallowed and False is
    ''' returned.
    ''' </summary>
    Public Function データベースが開いているか() As Boolean
        Try

            If App.DBEngine.Workspaces(0).Databases.Count = 0 Then
                データベースが開いているか = False
            Else
                データベースが開いているか = True
            End If
        Catch ex As Exception
        End Try

    End Function

    Public Function データベースを閉じる() As Boolean
        Try
            If データベースが開いているか() Then
                ' Guarded by the open check, so calling with no database open does nothing.
                App.CloseCurrentDatabase()
            End If
        Catch ex As Exception
        End Try
    End Function

    Public Sub すべてのワークスペースを閉じる()
        Dim WS As DAO.Workspace
        Try
            ' Closes every workspace of the DBEngine, not only the default one.
            For Each WS In App.DBEngine.Workspaces

                WS.Close()

            Next
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "設定"
    Public Sub 既定のパスを設定(ByVal パス As String)
        Try
            ' Changes the option in the running instance, whereas 起動 and 既定のパスをリセット write the
            ' registry value read at startup.
            App.SetOption(OptionName:="Default Database Directory", Setting:=パス)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub 既定のパスをリセット()
        Try
            If Dalrorio.ClientPC.AccessVersionName <> "" Then
                Dim 標準のディレクトリ As String
                標準のディレクトリ = System.Environment.GetFolderPath((System.Environment.SpecialFolder.Personal)) & "\"
                CommonCode.レジストリ書き込み("Software\Microsoft\Office\" & Dalrorio.ClientPC.AccessVersionName & "\Access\Settings", "Default Database Directory", 標準のディレクトリ, レジストリ種別.CurrentUser)
            End If
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "ダイアログ状態チェック"
    '編集中かどうか
    Public Function 編集中かどうかチェック() As Boolean
        ' Reads a property only to test the COM link. A call rejected with the matching message
        ' prefix means Access is busy, for example in an edit or dialog; any other error returns
        ' False.
        If Accessがすでに起動しているか() Then
            Try
                Dim CurrentObjectName As String = App.CurrentObjectName
            Catch ex As Exception
                If ex.Message Like "呼び出し先が呼び出しを拒否しました*" Then
                    Return True
                End If
            End Try
        End If
        Return False
    End Function
#End Region

    Private Sub 作業ウィンドウを閉じる()
        Try
            ' Hides the Task Pane command bar. An error, such as a missing bar or no App, is
            ' ignored.
            App.CommandBars("Task Pane").Visible = False
        Catch ex As Exception
        End Try
    End Sub
End Class
