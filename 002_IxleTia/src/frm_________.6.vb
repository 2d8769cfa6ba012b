' Handlers for the start menu's menu items. Each one opens a tool dialog, opens a manual in the
' default browser, or sets m_MyDialogResult and closes the form so the value is in place when the
' form closes. The CAT and CAL analysis handlers first read the log display mode and stop when it
' is 表示しない. The start-menu variants pass the current course and school as one-entry dictionaries,
' and the research variants pass Nothing. Subject content moves between local folders and cloud
' blob containers: the menu handlers call 一括アップロード, 一括ダウンロード, 正解アップロード or 正解ダウンロード once per
' selected subject, and files are matched to a subject by a subject-ID prefix.
Option Explicit On
Imports Ionic.Zip
Imports System.IO
Imports System.Security.Cryptography
Imports Microsoft.WindowsAzure.StorageClient
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Management
Imports IxleTia.psService

Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

#Region " メンバー変数 "
#End Region

#Region " 分析 "
    ''' <summary>
    ''' Scopes the visualization tool to the logged-in course and school by passing one-entry
    ''' dictionaries keyed by their IDs. The dictionaries are built before the display-mode check,
    ''' so psApp.コース and psApp.スクール are read even when the tool then stays hidden.
    ''' </summary>
    Private Sub menuCAT可視化ツール_Click(sender As System.Object, e As System.EventArgs) Handles menuCAT可視化ツール.Click
        Dim dicコース As New Dictionary(Of Integer, String)
        dicコース.Add(psApp.コース.コースID, psApp.コース.コース名)

        Dim dicスクール As New Dictionary(Of String, String) From {{psApp.スクール.スクールID, psApp.スクール.スクール名}}

        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        ' When the mode is 表示しない, the click does nothing and no message is shown.
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        ' Invoker スタートメニュー_管理者 tells the tool it was opened from the start menu; the course and
        ' school dictionaries fill the third and fourth arguments, and the last two are Nothing.
        Dim myCAT可視化ツール As New CAT可視化ツール(CATManager.Invoker区分.スタートメニュー_管理者, ログ表示方法, "50001", dicコース, dicスクール, Nothing, Nothing)
        myCAT可視化ツール.ShowDialog()
    End Sub
    ''' <summary>
    ''' Same display-mode check as the visualization tool, but the summary tool's constructor
    ''' receives only the school dictionary.
    ''' </summary>
    Private Sub menuCATサマリーツール_Click(sender As System.Object, e As System.EventArgs) Handles menuCATサマリーツール.Click
        Dim dicコース As New Dictionary(Of Integer, String)
        dicコース.Add(psApp.コース.コースID, psApp.コース.コース名)

        Dim dicスクール As New Dictionary(Of String, String) From {{psApp.スクール.スクールID, psApp.スクール.スクール名}}

        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        Dim myCATサマリーツール As New CATサマリーツール(CATManager.Invoker区分.スタートメニュー_管理者, ログ表示方法, "50001", dicスクール, Nothing)
        myCATサマリーツール.ShowDialog()
    End Sub
    ''' <summary>
    ''' Follows the visualization handler step for step, passing both dictionaries to the log
    ''' analysis tool.
    ''' </summary>
    Private Sub menuCATログ分析_Click(sender As System.Object, e As System.EventArgs) Handles menuCATログ分析ツール.Click
        Dim dicコース As New Dictionary(Of Integer, String)
        dicコース.Add(psApp.コース.コースID, psApp.コース.コース名)

        Dim dicスクール As New Dictionary(Of String, String) From {{psApp.スクール.スクールID, psApp.スクール.スクール名}}

        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        Dim myCATログ分析ツール As New CATログ分析ツール(CATManager.Invoker区分.スタートメニュー_管理者, ログ表示方法, "50001", dicコース, dicスクール, Nothing, Nothing)
        myCATログ分析ツール.ShowDialog()
    End Sub

#End Region

#Region " 研究開発 "
#Region " CAT "
    ''' <summary>
    ''' The research variant passes Nothing in place of the course and school dictionaries and uses
    ''' Invoker 研究開発, so the tool is not limited to the current course or school.
    ''' </summary>
    Private Sub menu研究開発_CAT可視化ツール_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_CAT可視化ツール.Click
        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        Dim myCAT可視化ツール As New CAT可視化ツール(CATManager.Invoker区分.研究開発, ログ表示方法, "50001", Nothing, Nothing, Nothing, Nothing)
        myCAT可視化ツール.ShowDialog()
    End Sub
    Private Sub menu研究開発_CATサマリーツール_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_CATサマリーツール.Click
        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        Dim myCATサマリーツール As New CATサマリーツール(CATManager.Invoker区分.研究開発, ログ表示方法, "50001", Nothing, Nothing)
        myCATサマリーツール.ShowDialog()
    End Sub
    Private Sub menu研究開発_CATログ分析_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_CATログ分析ツール.Click
        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        Dim myCATログ分析ツール As New CATログ分析ツール(CATManager.Invoker区分.研究開発, ログ表示方法, "50001", Nothing, Nothing, Nothing, Nothing)
        myCATログ分析ツール.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' The CAL tool takes the display mode and "50001" as its third and fourth arguments, after
    ''' False and Nothing; it is hidden by the same 表示しない check.
    ''' </summary>
    Private Sub menu研究開発_CAL分析ツール_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_CAL分析ツール.Click
        ' *** 非表示か確認 ***
        Dim ログ表示方法 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()
        If ログ表示方法 = CATManager.ログ表示方法区分.表示しない Then Exit Sub

        Dim myCAL分析ツール As New CAL分析ツール(False, Nothing, ログ表示方法, "50001")
        myCAL分析ツール.ShowDialog()
    End Sub
#End Region

#Region " 問い合わせ・要望 "
    ''' <summary>
    ''' Shown modeless with Owner set to this form, so the feedback window stays above the start
    ''' menu and is minimized and closed together with it.
    ''' </summary>
    Private Sub menuナレローへのフィードバック_Click(sender As System.Object, e As System.EventArgs) Handles menuナレローへのフィードバック.Click
        Dim myフィードバック As New psフィードバック(psフィードバック.Invoker.frm_スタートメニュー)
        myフィードバック.Owner = Me
        myフィードバック.Show()
    End Sub
#End Region

#Region " ツール "
    Private Sub menu管理ツール_Click(sender As System.Object, e As System.EventArgs) Handles menu管理ツール.Click
        ' The admin tool is refused when the course has no administrators (empty array) or is a
        ' dummy course; a localized message explains the refusal.
        If psApp.コース管理者c.Length = 0 OrElse psApp.コース.ダミーかどうか Then
            MsgBox(CommonCode.GetResourceString("r161116105545453", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' The start menu does not open the admin tool itself; it records 管理ツール as its result and
        ' closes.
        m_MyDialogResult = DialogResult区分.管理ツール
        Me.Close()
    End Sub
    Private Sub menu運用ツール_Click(sender As System.Object, e As System.EventArgs) Handles menu運用ツール.Click
        Dim myps運用ツール As New ps運用ツール
        myps運用ツール.ShowDialog()
    End Sub
    Private Sub menuグループツール_Click(sender As System.Object, e As System.EventArgs) Handles menuグループツール.Click
        ' The group tool works on the form's m_グループ field.
        Dim mygroup As New psグループツール(m_グループ)
        mygroup.ShowDialog()
    End Sub
    Private Sub menu出席管理_Click(sender As System.Object, e As System.EventArgs) Handles menu出席管理.Click
        ' Administrators get the course management dialog and users get the enrolment dialog in
        ' user mode. Any other login kind throws, and the exception is not caught here.
        Select Case psApp.ログイン区分
            Case ログイン区分.管理者
                Dim myMethod As New 講座管理
                myMethod.ShowDialog()
            Case ログイン区分.利用者
                Dim myMethod As New 受講申込(受講申込.Invoker.利用者)
                myMethod.ShowDialog()
            Case Else
                Throw New Exception("このログイン区分では出席管理を利用できません")
        End Select
    End Sub
#End Region

#Region " 初期設定 "
    Private Sub menuPS初期設定_Click(sender As System.Object, e As System.EventArgs) Handles menuPS初期設定.Click
        Dim ps初期設定 As New ps初期設定
        ' Only OK from the settings dialog ends in a restart request; Cancel leaves the start menu
        ' open.
        If ps初期設定.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            m_MyDialogResult = DialogResult区分.ナレロー再起動
            Me.Close()
        End If
    End Sub
#End Region

#Region " 管理ツール "
    ''' <summary>
    ''' Reopens admin tool data saved as XML: the dialog starts in the user's Documents folder with
    ''' the XML filter preselected, and the chosen file is DataContract-deserialized into
    ''' ps管理ツールデータ.
    ''' </summary>
    Private Sub menu保存した管理ツールを開く_Click(sender As System.Object, e As System.EventArgs) Handles menu保存した管理ツールを開く.Click
        Dim myDialog As New OpenFileDialog

        'はじめに表示するフォルダを指定する
        myDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        '「ファイルの種類」に表示される選択肢を指定する
        myDialog.Filter = CommonCode.GetResourceString("r161116110149258", "IxleTia.LocalizeResourceString") & "(*.xml)|*.xml|" & CommonCode.GetResourceString("r161116110224828", "IxleTia.LocalizeResourceString") & "(*.*)|*.*"
        'はじめに表示されるフィルターを指定する
        myDialog.FilterIndex = 1
        'タイトルを設定する
        myDialog.Title = CommonCode.GetResourceString("r161116110326992", "IxleTia.LocalizeResourceString")
        'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
        myDialog.RestoreDirectory = True
        '存在しないファイルの名前が指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        myDialog.CheckFileExists = True
        '存在しないパスが指定されたとき警告を表示する
        'デフォルトでTrueなので指定する必要はない
        myDialog.CheckPathExists = True
        'ダイアログを表示する
        If myDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            ' Cancel returns before any file is read.
            Exit Sub
        End If

        ' Errors from deserializing a file that does not hold ps管理ツールデータ are not caught here.
        Dim st管理ツールデータ As ps管理ツールデータ = CommonCode.DataContract非シリアル化(Of ps管理ツールデータ)(myDialog.FileName)
        Dim ps管理ツール As New ps管理ツール(st管理ツールデータ)
        ps管理ツール.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' After a successful registration, an information message is shown and the form closes with a
    ''' restart request, as in the initial settings handler.
    ''' </summary>
    Private Sub menuPSご利用申込み_Click(sender As System.Object, e As System.EventArgs)
        Dim psご利用申し込み As New psご利用申し込み
        If psご利用申し込み.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MsgBox(CommonCode.GetResourceString("r161116114304172", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
            m_MyDialogResult = DialogResult区分.ナレロー再起動
            Me.Close()
        End If
    End Sub

#Region " マニュアル "
    ''' <summary>
    ''' For the default culture, the manual's location comes from マニュアルManager, looked up by the
    ''' Japanese manual name. Traditional Chinese (Taiwan) uses a fixed PDF address. Any other
    ''' culture falls through the Select and nothing opens.
    ''' </summary>
    Private Sub menuQuickGuideUser_Click(sender As System.Object, e As System.EventArgs) Handles menuQuickGuideUser.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("クイックガイド利用者編"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/QuickGuideUser.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub
    ''' <summary>
    ''' Same culture switch as the user quick guide, with the administrator key and PDF.
    ''' </summary>
    Private Sub menuQuickGuideAdministrator_Click(sender As System.Object, e As System.EventArgs) Handles menuQuickGuideAdministrator.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("クイックガイド管理者編"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/QuickGuideAdministrator.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub
    ''' <summary>
    ''' Same culture switch, with the operator key and PDF.
    ''' </summary>
    Private Sub menuQuickGuideOperator_Click(sender As System.Object, e As System.EventArgs) Handles menuQuickGuideOperator.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("クイックガイド運用者編"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/QuickGuideOperator.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub
    ''' <summary>
    ''' The full manuals use the same culture switch; the Taiwan PDFs are the TW editions.
    ''' </summary>
    Private Sub menuPSUserManual_Click(sender As System.Object, e As System.EventArgs) Handles menuPSUserManual.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("利用者マニュアル"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/UserManualTW.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub
    Private Sub menuPSAdministratorManual_Click(sender As System.Object, e As System.EventArgs) Handles menuPSAdministratorManual.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("管理者マニュアル"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/AdministratorManualTW.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub
    Private Sub menuPSOperatorManual_Click(sender As System.Object, e As System.EventArgs) Handles menuPSOperatorManual.Click
        Select Case Dalrorio.現在のカルチャ区分
            Case カルチャ区分.既定値
                CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("運用者マニュアル"), Webページを開くブラウザ区分.既定のブラウザ)
            Case カルチャ区分.中国語_繁体字_台湾
                CommonCode.Webページを開く("http://manual-storage.example/manual/OperatorManualTW.pdf", Webページを開くブラウザ区分.既定のブラウザ)
        End Select
    End Sub

    ''' <summary>
    ''' The CAT guides have no culture switch; they always open through the マニュアルManager lookup.
    ''' </summary>
    Private Sub menuCATGuideUser_Click(sender As System.Object, e As System.EventArgs) Handles menuCATGuideUser.Click
        CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("CAT利用者ガイド"), Webページを開くブラウザ区分.既定のブラウザ)
    End Sub
    Private Sub menuCATGuideAdministrator_Click(sender As System.Object, e As System.EventArgs) Handles menuCATGuideAdministrator.Click
        CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("CAT管理者ガイド"), Webページを開くブラウザ区分.既定のブラウザ)
    End Sub
    Private Sub menuCATGuideOperator_Click(sender As System.Object, e As System.EventArgs) Handles menuCATGuideOperator.Click
        CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("CAT運用者ガイド"), Webページを開くブラウザ区分.既定のブラウザ)
    End Sub

    ''' <summary>
    ''' The attendance guides also skip the culture switch.
    ''' </summary>
    Private Sub menuAttendanceUser_Click(sender As System.Object, e As System.EventArgs) Handles menuAttendanceUser.Click
        CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("出席管理システム利用者ガイド"), Webページを開くブラウザ区分.既定のブラウザ)
    End Sub
    Private Sub menuAttendanceAdministrator_Click(sender As System.Object, e As System.EventArgs) Handles menuAttendanceAdministrator.Click
        CommonCode.Webページを開く(マニュアルManager.マニュアルクライドパス取得("出席管理システム管理者ガイド"), Webページを開くブラウザ区分.既定のブラウザ)
    End Sub
#End Region

#Region " メニュー内"
    Private Sub menuメールサポート管理ツール_Click(sender As System.Object, e As System.EventArgs) Handles menuメールサポート管理ツール.Click
        Dim psメールサポート管理ツール As New psメールサポート管理ツール
        psメールサポート管理ツール.ShowDialog()
    End Sub
    Private Sub menuマニュアル管理_Click(sender As System.Object, e As System.EventArgs) Handles menuマニュアル管理.Click
        Dim psマニュアル管理 As New psマニュアル管理
        psマニュアル管理.ShowDialog()
    End Sub
    Private Sub menu研究開発権限アップロード_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発権限アップロード.Click
        ' Anything other than OK stops before any data is built or uploaded.
        If MsgBox("研究開発の権限情報をアップロードします", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub

        ' Each school key maps to a two-element integer array. The values are fixed in code, so
        ' changing the research permissions means changing these entries.
        Dim dicスクールID As New Dictionary(Of String, Integer())
        dicスクールID.Add("telvibex", New Integer() {3201, 3249})
        dicスクールID.Add("岩手県立大学協力者", New Integer() {3201, 3131})
        dicスクールID.Add("prirelia", New Integer() {3201, 3131})
        ' The dictionary is DataContract-serialized to a string and written as
        ' ResearchAndDevelopmentVer2.xml in the research-and-development container.
        Dim シリアル化 As String = CommonCode.DataContractシリアル化ToString(dicスクールID)
        psApp.UploadStringToBlob("research-and-development", "ResearchAndDevelopmentVer2.xml", シリアル化)

        Dim wait As New WaitingForm("アップロードしています")
        wait.Show()
        wait.Refresh()
        wait.Close()

    End Sub
    Private Sub menu研究開発_学習問題ログ1_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_学習問題ログ1.Click
        Dim learningProblemCondition As New ps研究開発_学習問題ログ_条件
        learningProblemCondition.ShowDialog()
    End Sub
    Private Sub menu研究開発_学習問題ログ2_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_学習問題ログ2.Click
        Dim learningProblemCondition As New ps研究開発_学習問題ログ_条件2
        learningProblemCondition.ShowDialog()
    End Sub
    Private Sub menu研究開発_アイテムバンク_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_アイテムバンク.Click
        Dim myアイテムバンク As New ps研究開発_アイテムバンク
        myアイテムバンク.ShowDialog()
    End Sub
    Private Sub menu研究開発_アイテム分析_Click(sender As System.Object, e As System.EventArgs) Handles menu研究開発_アイテム分析.Click
        ' The item analysis form is constructed with True.
        Dim myアイテム分析 As New CATアイテム分析(True)
        myアイテム分析.ShowDialog()
    End Sub

    Private Sub menuスタートアップスキルチェックアンケート結果_Click(sender As Object, e As EventArgs) Handles menuスタートアップスキルチェックアンケート結果.Click
        Dim myアンケート結果 As New スタートアップスキルチェックアンケート結果
        myアンケート結果.ShowDialog()
    End Sub

    Private Sub menuスタッフログイン_Click(sender As System.Object, e As System.EventArgs) Handles menuスタッフログイン.Click
        ' Stores the menu item's checked state as the staff login flag, then closes with a restart
        ' request.
        psApp.スタッフログイン = menuスタッフログイン.Checked
        m_MyDialogResult = DialogResult区分.ナレロー再起動
        Me.Close()
    End Sub
    Private Sub menuスタッフツール_Click(sender As System.Object, e As System.EventArgs) Handles menuスタッフツール.Click
        Dim ps As New psスタッフツール
        ps.ShowDialog()
    End Sub
    Private Sub menu学習ログダミーデータ作成_Click(sender As System.Object, e As System.EventArgs) Handles menu学習ログダミーデータ作成.Click
        ' Dummy data needs a user login whose user has a course; otherwise a message is shown and
        ' nothing happens.
        If psApp.ログイン区分 <> ログイン区分.利用者 Then
            MsgBox("利用者でなければダミーデータを作成できません")
            Exit Sub
        End If

        If psApp.利用者.コースID.HasValue = False Then
            MsgBox("この利用者にはコースが登録されていません")
            Exit Sub
        End If

        ' The selection dialog is reused for picking users. The ID column has width 0, so the ID
        ' is kept as the item text but is not visible.
        Dim course_id As Integer = psApp.利用者.コースID.Value
        Dim ps選択 As New ps選択()
        ps選択.Text = "利用者を指定"
        ps選択.lblMsg.Text = "利用者を指定してください。" & vbCrLf & "（[Shift]で範囲選択、[Ctrl]で複数選択できます）"
        ps選択.ck後で登録する.Visible = False
        ps選択.lv選択.Columns.Clear()
        ps選択.lv選択.Columns.Add("利用者ID", 0, HorizontalAlignment.Left)
        ps選択.lv選択.Columns.Add("利用者名", 175, HorizontalAlignment.Left)
        Dim st利用者s As psService.利用者()
        Dim run As New ServiceClientRun()
        ' Retries the service call whenever a ServiceClientRunException is thrown, with no delay
        ' and no limit. Any other exception is rethrown, and a successful call leaves the loop.
        Do
            Try
                st利用者s = run.RunFunc1(Of Integer, 利用者())(AddressOf psApp.Service.GetUsersByCourseID, course_id, "")
            Catch ex As ServiceClientRunException
                Continue Do
            Catch ex As Exception
                Throw ex
            End Try
            Exit Do
        Loop
        For Each 利用者 In st利用者s
            ' The logged-in user is left out of the list of choices.
            If 利用者.利用者ID = psApp.利用者.利用者ID Then Continue For
            Dim list As New ListViewItem(CStr(利用者.利用者ID))     'キーにする文字を指定
            list.UseItemStyleForSubItems = True ' サブ項目にも項目と同じスタイルを使用する
            Dim school As New ListViewItem.ListViewSubItem(list, 利用者.利用者名)   'サブテキスト１
            list.SubItems.Add(school)
            ps選択.lv選択.Items.Add(list)
        Next
        ' Cancel, or OK with no user selected, ends the handler before the waiting form appears.
        If ps選択.ShowDialog() <> DialogResult.OK Then Exit Sub
        If ps選択.lv選択.SelectedItems.Count = 0 Then
            MsgBox("利用者が指定されていません")
            Exit Sub
        End If

        Dim waitForm As New WaitingForm
        waitForm.msg.Text = "ダミーデータを作成しています"
        waitForm.Show()
        waitForm.Refresh()

        ' The waiting message is updated once per selected user, using the name in the second
        ' column.
        For Each item As ListViewItem In ps選択.lv選択.SelectedItems
            waitForm.msg.Text = item.SubItems(1).Text & " のダミーデータをアップロードしています"
            waitForm.Refresh()
        Next

        waitForm.Close()
    End Sub
    Private Sub menu即時メールサポートテスト_Click(sender As System.Object, e As System.EventArgs) Handles menu即時メールサポートテスト.Click
    End Sub

    ''' <summary>
    ''' Joins with commas; for example {"a","b"} gives "a,b". Both Nothing and an empty array give
    ''' "".
    ''' </summary>
    Private Function TextArrayConvert(text As String()) As String
        If text Is Nothing Then Return ""
        Return String.Join(",", text)
    End Function
    Private Sub menuクーポン管理_Click(sender As System.Object, e As System.EventArgs) Handles menuクーポン管理.Click
        Dim psクーポン管理 As New psクーポン管理
        psクーポン管理.ShowDialog()
    End Sub
#End Region

    Private Sub myListView_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles myListView.MouseDown
        ' The staff context menu is offered only when Dalrorio.スタッフ専用 is set.
        If Dalrorio.スタッフ専用 = False Then Exit Sub

        ' Cursor.Position is in screen coordinates, which is what Show(Point) takes; e.Location
        ' would be in list-view client coordinates.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point = System.Windows.Forms.Cursor.Position
            Me.contextスタッフツール.Show(p)
        End If
    End Sub

#Region " スキン "
    ''' <summary>
    ''' Uploads the chosen content kinds for every selected subject. At least one subject must be
    ''' selected.
    ''' </summary>
    Private Sub menu科目_アップロード_コンテンツ_Click(sender As System.Object, e As System.EventArgs) Handles menu科目_アップロード_コンテンツ.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("科目を選択してください")
            Exit Sub
        End If

        ' The "do not register updates" checkbox starts from the value saved under
        ' BatchProcessing_NotUpdate in the staff registry key.
        Dim 一括処理設定 As New 一括処理設定
        一括処理設定.ckアップデートしない.Checked = CBool(Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "BatchProcessing_NotUpdate", False))
        If 一括処理設定.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' The checkbox value is saved only after OK, so Cancel keeps the earlier setting.
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "BatchProcessing_NotUpdate", 一括処理設定.ckアップデートしない.Checked)
        ' Calls the upload once for each subject and each selected kind; for example, two subjects
        ' with デモ and 解説 selected give four calls. Item texts not in the Select are skipped.
        ' 一括アップロード is Async Sub, so each call runs its dialogs and uploads in turn and returns at
        ' its first Await, and the loop goes on while that update registration is still pending.
        For Each item_科目_Anchestor As ListViewItem In myListView.SelectedItems
            For Each item_アイテム_Anchestor As ListViewItem In 一括処理設定.lvアイテム.SelectedItems
                Select Case item_アイテム_Anchestor.Text
                    Case "デモ"
                        一括アップロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.demo, 一括処理設定.ckアップデートしない.Checked)
                    Case "解説"
                        一括アップロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.guide, 一括処理設定.ckアップデートしない.Checked)
                    Case "リソース"
                        一括アップロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.resource, 一括処理設定.ckアップデートしない.Checked)
                    Case "シミュレーション"
                        一括アップロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.simulation, 一括処理設定.ckアップデートしない.Checked)
                    Case "指導書"
                        一括アップロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.instruction, 一括処理設定.ckアップデートしない.Checked)
                    Case "完成例"
                        一括アップロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.completionexample, 一括処理設定.ckアップデートしない.Checked)
                End Select
            Next
        Next
    End Sub
    ''' <summary>
    ''' The reverse of 一括ダウンロード: the chosen files of the subject in the container's local folder
    ''' go up to the container. Unless アップデートしない, each is registered as an update of the
    ''' subject's data, as the question upload registers its question data.
    ''' </summary>
    Private Async Sub 一括アップロード(ByVal SubjectID As String, ByVal containerType As DalrorioCloudContainerType, ByVal アップデートしない As Boolean)
        ' The local folder comes from the container type, whereas 一括ダウンロード maps container types to
        ' folders itself.
        Dim strコンテナ名 As String = DalrorioCloud.GetContainerName(containerType)
        Dim strコンテンツパス As String = DalrorioCloud.GetLocalFolderByContainerType(containerType)
        Dim 科目 As 科目 = Dalrorio.科目c.FindBy科目ID(SubjectID)
        Dim ダイアログ As New リストSelecter
        ダイアログ.Text = 科目.科目マスター.科目名 & "（" & containerType.ToString & "）"
        ダイアログ.listリスト.MultiSelect = True
        ダイアログ.lblMsg.Text = 科目.科目マスター.科目名 & vbCrLf & "アップロードするファイルを選択してください（複数選択可）"
        ダイアログ.listリスト.Columns.Add("ファイル名", 0)
        ダイアログ.listリスト.Columns.Add("ブロブ名", 300)
        ' Matches files named SubjectID & ".*" in all subfolders. With ID A01, A01.zip matches and
        ' A012.zip does not. The item text keeps the full path, and the second column keeps only
        ' the file name, which becomes the blob name; files with the same name in different
        ' subfolders therefore go to the same blob name.
        For Each ファイル In IO.Directory.GetFiles(strコンテンツパス, SubjectID & ".*", IO.SearchOption.AllDirectories)
            Dim list As New ListViewItem(ファイル)
            list.SubItems.Add(IO.Path.GetFileName(ファイル))
            ダイアログ.listリスト.Items.Add(list)
        Next
        ' With no matching files, the method returns without showing the dialog.
        If ダイアログ.listリスト.Items.Count = 0 Then Exit Sub
        ダイアログ.すべて選択()
        If ダイアログ.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim psアップデート情報入力 As New psアップデート情報入力
        ' The update information dialog is shown only when updates are to be registered, and
        ' Cancel there stops before anything is uploaded.
        If Not アップデートしない AndAlso psアップデート情報入力.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim wait As New WaitingForm
        wait.Show()
        Dim updates As New List(Of DalrorioCloudService.アップデート)
        For Each item As ListViewItem In ダイアログ.listリスト.SelectedItems
            wait.msg.Text = strコンテナ名 & "をアップロードしています：" & item.SubItems(1).Text
            wait.Refresh()
            ' The blob name is the bare file name, and the source is the full local path.
            DalrorioCloud.UploadFileToBlob(containerType, item.SubItems(1).Text, item.Text)
            ' One update record per uploaded file: type SubjectData, with the subject ID,
            ' container name and blob name.
            If Not アップデートしない Then updates.Add(psアップデート情報入力.Getアップデート(DalrorioCloudService.UpdateType.SubjectData, SubjectID, strコンテナ名, item.SubItems(1).Text))
        Next
        ' Registration happens only when at least one record was built. With アップデートしない set the
        ' list stays empty, so this step is skipped.
        If updates.Count <> 0 Then Await DalrorioCloud.アップデート情報を登録(updates.ToArray)
        wait.Close()
    End Sub
    Private Sub menu科目_アップロード_正解_Click(sender As System.Object, e As System.EventArgs) Handles menu科目_アップロード_正解.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("アップロードする科目を選択してください")
            Exit Sub
        End If

        For Each item_科目 As ListViewItem In myListView.SelectedItems
            正解アップロード(item_科目.Text)
        Next
    End Sub
    ''' <summary>
    ''' Uploads every file in the ResourceCorrect folder tree that matches SubjectID &amp; ".*" to
    ''' the resourcecorrect container under its file name. There is no selection dialog and no
    ''' update registration.
    ''' </summary>
    Private Sub 正解アップロード(科目ID As String)
        Dim 科目マスター As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(科目ID)
        Dim wait As New WaitingForm(科目マスター.科目名 & "：")
        wait.Show()
        wait.Refresh()

        ' Subfolders are searched, but only the file name becomes the blob name.
        Dim OurceFiles() As String = IO.Directory.GetFiles(Dalrorio.GetPath(DalrorioPath.ResourceCorrect, ""), 科目ID & ".*", IO.SearchOption.AllDirectories)
        For Each item In OurceFiles
            Dim ファイル名 As String = System.IO.Path.GetFileName(item)
            wait.msg.Text = 科目マスター.科目名 & "：" & ファイル名
            wait.Refresh()
            DalrorioCloud.UploadFileToBlob(DalrorioCloudContainerType.resourcecorrect, ファイル名, item)
        Next
        wait.Close()
    End Sub
    ''' <summary>The reverse of 正解アップロード: the subject's blobs of resourcecorrect into the ResourceCorrect folder.</summary>
    Private Sub 正解ダウンロード(科目ID As String)
        Dim 科目マスター As 科目マスター = Dalrorio.科目マスターc.FindBy科目ID(科目ID)
        Dim wait As New WaitingForm(科目マスター.科目名 & "：")
        wait.Show()
        wait.Refresh()
        ' Uses the same SubjectID & "." prefix rule as the upload. Files are written to the root
        ' of the ResourceCorrect folder, so files uploaded from subfolders come back flat.
        For Each ファイル名 In DalrorioCloud.GetBlobList(DalrorioCloud.GetContainerName(DalrorioCloudContainerType.resourcecorrect)).Where(Function(x) x.StartsWith(科目ID & "."))
            wait.msg.Text = 科目マスター.科目名 & "：" & ファイル名
            wait.Refresh()
            DalrorioCloud.DownloadFileFromBlob(DalrorioCloudContainerType.resourcecorrect, ファイル名, Dalrorio.GetPath(DalrorioPath.ResourceCorrect, "") & "\" & ファイル名)
        Next
        wait.Close()
    End Sub
    Private Sub menu科目_ダウンロード_コンテンツ_Click(sender As System.Object, e As System.EventArgs) Handles menu科目_ダウンロード_コンテンツ.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("科目を選択してください")
            Exit Sub
        End If

        ' The checkbox is hidden because downloads register no updates.
        Dim 一括処理設定 As New 一括処理設定
        一括処理設定.ckアップデートしない.Visible = False
        If 一括処理設定.ShowDialog() <> DialogResult.OK Then Exit Sub

        For Each item_科目_Anchestor As ListViewItem In myListView.SelectedItems
            For Each item_アイテム_Anchestor As ListViewItem In 一括処理設定.lvアイテム.SelectedItems
                Select Case item_アイテム_Anchestor.Text
                    Case "デモ"
                        一括ダウンロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.demo)
                    Case "解説"
                        一括ダウンロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.guide)
                    Case "リソース"
                        一括ダウンロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.resource)
                    Case "シミュレーション"
                        一括ダウンロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.simulation)
                    Case "指導書"
                        一括ダウンロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.instruction)
                    Case "完成例"
                        一括ダウンロード(item_科目_Anchestor.Text, DalrorioCloudContainerType.completionexample)
                End Select
            Next
        Next
    End Sub
    ''' <summary>
    ''' Only the six content containers have a local folder here; any other container type throws
    ''' before anything is fetched.
    ''' </summary>
    Private Sub 一括ダウンロード(ByVal SubjectID As String, ByVal containerType As DalrorioCloudContainerType)
        Dim strコンテンツパス As String = ""
        Dim strコンテナ名 As String = DalrorioCloud.GetContainerName(containerType)
        Select Case containerType
            Case DalrorioCloudContainerType.demo
                strコンテンツパス = Dalrorio.GetPath(DalrorioPath.Demo, "")
            Case DalrorioCloudContainerType.guide
                strコンテンツパス = Dalrorio.GetPath(DalrorioPath.Guide, "")
            Case DalrorioCloudContainerType.resource
                strコンテンツパス = Dalrorio.GetPath(DalrorioPath.Resource, "")
            Case DalrorioCloudContainerType.simulation
                strコンテンツパス = Dalrorio.GetPath(DalrorioPath.Simulation, "")
            Case DalrorioCloudContainerType.instruction
                strコンテンツパス = Dalrorio.GetPath(DalrorioPath.Instruction, "")
            Case DalrorioCloudContainerType.completionexample
                strコンテンツパス = Dalrorio.GetPath(DalrorioPath.CompletionExample, "")
            Case Else
                Throw New Exception("このコンテナではアップロードできません")
        End Select

        Dim wait As New WaitingForm("ブロブリストをダウンロードしています：" & strコンテナ名)
        wait.Show()
        wait.Refresh()
        ' Fetches the container's full blob list once per call, before filtering by subject.
        Dim st_Blob名s() As String = DalrorioCloud.GetBlobList(strコンテナ名)

        Dim 科目 As 科目 = Dalrorio.科目c.FindBy科目ID(SubjectID)
        Dim ダイアログ As New リストSelecter
        ダイアログ.Text = 科目.科目マスター.科目名 & "（" & containerType.ToString & "）"
        ダイアログ.listリスト.MultiSelect = True
        ダイアログ.lblMsg.Text = 科目.科目マスター.科目名 & vbCrLf & "ダウンロードするブロブを選択してください（複数選択可）"
        ダイアログ.listリスト.Columns.Add("ファイル名", 0)
        ダイアログ.listリスト.Columns.Add("ブロブ名", 300)
        ' The prefix here is the bare subject ID without "."; with ID A01, a blob A012.zip is
        ' listed too and, because everything is preselected, is downloaded unless deselected. Each
        ' item text is the local target path: folder & "\" & blob name.
        For Each 文字列 In From Blob In st_Blob名s Where Blob.StartsWith(SubjectID)
            Dim list As New ListViewItem(strコンテンツパス & "\" & 文字列)     'キーにする文字を指定
            list.SubItems.Add(文字列)
            ダイアログ.listリスト.Items.Add(list)
        Next
        wait.Close()
        ' The waiting form is closed before this check, so it does not stay open when there is
        ' nothing to choose.
        If ダイアログ.listリスト.Items.Count = 0 Then Exit Sub
        ダイアログ.すべて選択()
        If ダイアログ.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' A new waiting form is used for the download phase, because the list phase's form is
        ' already closed.
        wait = New WaitingForm
        wait.msg.Text = strコンテナ名 & "をダウンロードしています："
        wait.Show()
        wait.Refresh()
        For Each item As ListViewItem In ダイアログ.listリスト.SelectedItems
            wait.msg.Text = strコンテナ名 & "をダウンロードしています：" & item.SubItems(1).Text
            wait.Refresh()
            DalrorioCloud.DownloadFileFromBlob(containerType, item.SubItems(1).Text, item.Text)
        Next
        wait.Close()
    End Sub
    Private Sub menu科目_ダウンロード_正解_Click(sender As System.Object, e As System.EventArgs) Handles menu科目_ダウンロード_正解.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("ダウンロードする科目を選択してください")
            Exit Sub
        End If

        ' Each selected subject's answer files are downloaded in turn, each with its own waiting
        ' form.
        For Each item_科目 As ListViewItem In myListView.SelectedItems
            正解ダウンロード(item_科目.Text)
        Next
    End Sub
#End Region

End Class
