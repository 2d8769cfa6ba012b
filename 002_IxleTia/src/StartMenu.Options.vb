' The start menu's options, help and developer utilities: the shortcut keys, the Office-start simulation path for
' staff, the guide and the product's pages, the removal of the program (JalteLio Uninstall), the premium staff's PC
' clock tolerance and WCF connection kind, the clock check against the service, the localisation helpers, the
' virtual desktop configuration file, the current cell of Excel workbooks and the program's file encryption.
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class frm_スタートメニュー

    ''' <summary>The product's home page, as the premium sign-up mail names it (inquiries go through it).</summary>
    Private Const ナレローのホームページURL As String = "http://www.company.example"

    Private Sub オプション_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        menuOffce起動の問題をWin7用にする.Checked = CBool(GetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", False))
        menu試験を無効にする.Checked = Dalrorio.試験を無効にする
    End Sub

#Region " オプション "
    ''' <summary>The question screen's Ctrl+Alt keys (demo and explanation, reset, judging): registry, or the user's record under the premium system.</summary>
    Private Sub menuショートカットキーの設定_Click(sender As Object, e As EventArgs) Handles menuショートカットキーの設定.Click
        Dim dlg As New ショートカットキーの設定
        dlg.ShowDialog(Me)
    End Sub

    ''' <summary>Staff: the Office-start simulations take the Windows 7 (Start menu) path whatever the Windows version.</summary>
    Private Sub menuOffce起動の問題をWin7用にする_CheckedChanged(sender As Object, e As EventArgs) Handles menuOffce起動の問題をWin7用にする.CheckedChanged
        SetRegistry(サブキー区分.CurrentUser_Staff, "OfficeStartForWin7", menuOffce起動の問題をWin7用にする.Checked)
    End Sub

    ''' <summary>Hands on to the program's uninstaller (JalteLio Uninstall: ValraDex Uninstall, then the program's files, data and registry keys) and ends.</summary>
    Private Sub menuナレローの削除_Click(sender As Object, e As EventArgs) Handles menuナレローの削除.Click
        If MsgBox("ナレローを削除します。よろしいですか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, menuナレローの削除.Text) <> MsgBoxResult.Ok Then Exit Sub
        プログラムを実行(GetPath(DalrorioPath.ProductFolder) & "\JalteLio.exe", "Uninstall", False)
        m_MyDialogResult = DialogResult区分.ナレロー終了
        Me.Close()
    End Sub
#End Region

#Region " ヘルプ "
    ''' <summary>The guides the index and question screens show at their first start, here on request.</summary>
    Private Sub menuご利用の手引き_Click(sender As Object, e As EventArgs) Handles menuご利用の手引き.Click
        For Each x In {("MainMenu", "r161115163904198"), ("Study", "r161115163937901")}
            Dim dlg As New ナレローへようこそ(True)
            dlg.picご利用の手引き.Image = GetResourceObject(Of Bitmap)(x.Item1, "IxleTia.LocalizeResourceObject")
            dlg.Text = GetResourceString(x.Item2, "IxleTia.LocalizeResourceString")
            dlg.ShowDialog(Me)
        Next
    End Sub

    Private Sub menuナレローのホームページ_Click(sender As Object, e As EventArgs) Handles menuナレローのホームページ.Click
        Webページを開く(ナレローのホームページURL, Webページを開くブラウザ区分.既定のブラウザ)
    End Sub

    Private Sub menuナレローカスタマーサポート_Click(sender As Object, e As EventArgs) Handles menuナレローカスタマーサポート.Click
        Webページを開く(ナレローのホームページURL & "/support", Webページを開くブラウザ区分.既定のブラウザ)
    End Sub

    Private Sub menuナレローに関するお問い合わせ_Click(sender As Object, e As EventArgs) Handles menuナレローに関するお問い合わせ.Click
        Webページを開く(ナレローのホームページURL & "/contact", Webページを開くブラウザ区分.既定のブラウザ)
    End Sub
#End Region

#Region " PSスタッフ専用 "
    ''' <summary>
    ''' The tolerance (minutes) of every premium PC's clock against the service's, kept in the service's settings; the
    ''' premium login checks it (psApp.PC時刻が許容誤差範囲内か). 0 turns the check off.
    ''' </summary>
    Private Sub menuPC時刻許容誤差範囲_Click(sender As Object, e As EventArgs) Handles menuPC時刻許容誤差範囲.Click
        Dim s = InputBox("PCの時刻の許容誤差範囲（分）を入力してください" & vbCrLf & "0 にすると検証しません", menuPC時刻許容誤差範囲.Text, CStr(psApp.PC時刻許容誤差範囲))
        If s = "" Then Exit Sub
        If Not IsNumeric(s) Then
            MsgBox("数値を入力してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        psApp.PC時刻許容誤差範囲 = CInt(s)
    End Sub

    ''' <summary>The staff override of the premium service's endpoint (psService_&lt;WCF接続区分&gt;); the program starts again with it.</summary>
    Private Sub menuWCF接続区分設定_Click(sender As Object, e As EventArgs) Handles menuWCF接続区分設定.Click
        Const 指定しない As String = "指定しない"
        Dim リスト = New リストSelecter
        リスト.listリスト.MultiSelect = False
        リスト.listリスト.Columns.Clear()
        リスト.listリスト.Columns.Add("WCF接続区分", 240, HorizontalAlignment.Left)
        リスト.lblMsg.Text = "WCF接続区分を選択してください"
        Dim 現在 = If(Dalrorio.WCF接続区分を指定する, Dalrorio.WCF接続区分指定値.ToString, 指定しない)
        For Each x In {指定しない}.Concat([Enum].GetNames(GetType(WCF接続区分)))
            リスト.listリスト.Items.Add(New ListViewItem(x) With {.Selected = (x = 現在)})
        Next
        If リスト.ShowDialog() <> DialogResult.OK OrElse リスト.listリスト.SelectedItems.Count = 0 Then Exit Sub
        Dim 選択 = リスト.listリスト.SelectedItems(0).Text
        Dalrorio.WCF接続区分を指定する = (選択 <> 指定しない)
        If 選択 <> 指定しない Then Dalrorio.WCF接続区分指定値 = 列挙体を取得(Of WCF接続区分)(選択)
        m_MyDialogResult = DialogResult区分.ナレロー再起動
        Me.Close()
    End Sub
#End Region

#Region " 開発ツール "
    ''' <summary>Staff: HKCU Staff DisableTestMode_Staff (Dalrorio.試験を無効にする).</summary>
    Private Sub menu試験を無効にする_CheckedChanged(sender As Object, e As EventArgs) Handles menu試験を無効にする.CheckedChanged
        Dalrorio.試験を無効にする = menu試験を無効にする.Checked
    End Sub

    ''' <summary>This PC's key (Dalrorio.DalrorioUniqueKey, a staff's temporary key where one is current) to the clipboard, with the identifier the services receive.</summary>
    Private Sub menuDalrorioUniqueKey_Click(sender As Object, e As EventArgs) Handles menuDalrorioUniqueKey.Click
        クリップボードにコピー(Dalrorio.DalrorioUniqueKey)
        MsgBox(Dalrorio.利用者識別区分文字列表現 & vbCrLf & vbCrLf & "DalrorioUniqueKeyをクリップボードにコピーしました", MsgBoxStyle.Information, menuDalrorioUniqueKey.Text)
    End Sub

    ''' <summary>This PC's clock against the service's, as the service received and answered the readings.</summary>
    Private Sub menuAzure時刻検証_Click(sender As Object, e As EventArgs) Handles menuAzure時刻検証.Click
        Dim x = psApp.Azure時刻検証()
        MsgBox("Now：" & x.Now_Client & " ／ " & x.Now_WCF & vbCrLf &
               "ToLocalTime：" & x.NowToLocalTime_Client & " ／ " & x.NowToLocalTime_WCF & vbCrLf &
               "ToUniversalTime：" & x.NowToUniversalTime_Client & " ／ " & x.NowToUniversalTime_WCF & vbCrLf &
               "差（サーバー－PC）：" & (x.NowToUniversalTime_WCF.Value - x.NowToUniversalTime_Client.Value).ToString,
               MsgBoxStyle.Information, menuAzure時刻検証.Text & "（PC ／ サーバー）")
    End Sub

    ''' <summary>VirtualDesktopEnabled.ini in the program folder: this PC is a virtual desktop (Dalrorio.仮想デスクトップ有効).</summary>
    Private Sub menu仮想デスクトップ構成ファイル作成_Click(sender As Object, e As EventArgs) Handles menu仮想デスクトップ構成ファイル作成.Click
        Dim r = MsgBox("スクールIDを個別に登録しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, menu仮想デスクトップ構成ファイル作成.Text)
        If r = MsgBoxResult.Cancel Then Exit Sub
        Dim ファイル = GetPath(DalrorioPath.ProductFolder) & "\VirtualDesktopEnabled.ini"
        DataContractシリアル化(New Dictionary(Of String, Boolean) From {{"RegisterSchoolIDIndividually", r = MsgBoxResult.Yes}}, ファイル)
        Dalrorio.VirtualDesktopConfigクリア()
        MsgBox(ファイル & vbCrLf & "を作成しました")
    End Sub

    Private Sub menu仮想デスクトップ構成ファイル表示_Click(sender As Object, e As EventArgs) Handles menu仮想デスクトップ構成ファイル表示.Click
        If Not Dalrorio.仮想デスクトップ有効 Then
            MsgBox("仮想デスクトップ構成ファイルがありません", MsgBoxStyle.Information, menu仮想デスクトップ構成ファイル表示.Text)
            Exit Sub
        End If
        Dalrorio.VirtualDesktopConfigクリア()
        MsgBox(GetPath(DalrorioPath.ProductFolder) & "\VirtualDesktopEnabled.ini" & vbCrLf & vbCrLf &
               "スクールIDを個別に登録する：" & Dalrorio.スクールIDを個別に登録する, MsgBoxStyle.Information, menu仮想デスクトップ構成ファイル表示.Text)
    End Sub

    ''' <summary>The chosen workbooks saved with A1 the current cell of every sheet, scrolled to the top left, the first sheet active.</summary>
    Private Sub menuExcelカレントセルの配置_Click(sender As Object, e As EventArgs) Handles menuExcelカレントセルの配置.Click
        Dim dlg As New OpenFileDialog With {.Multiselect = True, .InitialDirectory = GetPath(DalrorioPath.Resource, ""),
            .Filter = "Excelブック(*.xlsx;*.xlsm;*.xls)|*.xlsx;*.xlsm;*.xls|すべてのファイル(*.*)|*.*", .Title = "ブックを選択してください"}
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim app As New Excel.Application
        Try
            For Each f In dlg.FileNames
                Dim book = app.Workbooks.Open(f)
                For Each sheet As Excel.Worksheet In book.Worksheets
                    sheet.Activate()
                    sheet.Range("A1").Select()
                    app.ActiveWindow.ScrollRow = 1
                    app.ActiveWindow.ScrollColumn = 1
                Next
                CType(book.Worksheets(1), Excel.Worksheet).Activate()
                book.Save()
                book.Close()
            Next
        Finally
            app.Quit()
        End Try
        MsgBox("完了", MsgBoxStyle.SystemModal, Nothing)
    End Sub

    ''' <summary>A file the user picks, or Nothing.</summary>
    Private Function 暗号化ファイルを選択(ByVal タイトル As String) As String
        Dim dlg As New OpenFileDialog With {.Filter = "すべてのファイル(*.*)|*.*", .Title = タイトル}
        Return If(dlg.ShowDialog() = DialogResult.OK, dlg.FileName, Nothing)
    End Function

    ''' <summary>The program's file encryption with its key (as Act.ini and the offline serial files are written), in place.</summary>
    Private Sub menu暗号化_Click(sender As Object, e As EventArgs) Handles menu暗号化.Click
        Dim f = 暗号化ファイルを選択("暗号化するファイルを選択してください")
        If f Is Nothing Then Exit Sub
        ファイル暗号化(f, GetPath(DalrorioPath.Encrypt_PW))
        MsgBox(f & vbCrLf & "を暗号化しました")
    End Sub

    Private Sub menu復号化_Click(sender As Object, e As EventArgs) Handles menu復号化.Click
        Dim f = 暗号化ファイルを選択("復号化するファイルを選択してください")
        If f Is Nothing Then Exit Sub
        ファイル復号化(f, GetPath(DalrorioPath.Encrypt_PW))
        MsgBox(f & vbCrLf & "を復号化しました")
    End Sub

    Private Sub menu暗号化されているか_Click(sender As Object, e As EventArgs) Handles menu暗号化されているか.Click
        Dim f = 暗号化ファイルを選択("調べるファイルを選択してください")
        If f Is Nothing Then Exit Sub
        MsgBox(f & vbCrLf & If(ファイル暗号化されているか(f, GetPath(DalrorioPath.Encrypt_PW)), "は暗号化されています", "は暗号化されていません"), MsgBoxStyle.Information)
    End Sub
#End Region

#Region " ローカライズ "
    ''' <summary>A new resource key (r + yyMMddHHmmssfff, as the program's keys are made) with the code that reads it, for pasting into the source.</summary>
    Private Sub menuローカライズ_リソースバインドコードをコピー_Click(sender As Object, e As EventArgs) Handles menuローカライズ_リソースバインドコードをコピー.Click
        Dim code = "GetResourceString(""r" & Format(Now, "yyMMddHHmmssfff") & """, ""IxleTia.LocalizeResourceString"")"
        Clipboard.SetText(code)
        MsgBox(code & vbCrLf & "をクリップボードにコピーしました")
    End Sub

    ''' <summary>The form list of the development folder (フォームリスト) into FormName.txt in a chosen folder.</summary>
    Private Sub menuローカライズ_フォーム名を出力する_Click(sender As Object, e As EventArgs) Handles menuローカライズ_フォーム名を出力する.Click
        ローカライズ一覧を出力(フォームリスト, "FormName.txt")
    End Sub

    ''' <summary>The class names of the program's forms (those the form list does not leave out) into ClassName.txt.</summary>
    Private Sub menuローカライズ_クラス名を出力する_Click(sender As Object, e As EventArgs) Handles menuローカライズ_クラス名を出力する.Click
        ローカライズ一覧を出力(GetType(frm_スタートメニュー).Assembly.GetTypes.Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not 例外フォームリスト.Contains(t.Name)).
                            Select(Function(t) t.Name).Distinct.OrderBy(Function(x) x).ToArray, "ClassName.txt")
    End Sub

    Private Sub ローカライズ一覧を出力(ByVal 一覧() As String, ByVal ファイル名 As String)
        Dim flbwd As New FolderBrowserDialog()
        If flbwd.ShowDialog() <> DialogResult.OK Then Exit Sub
        テキストファイルに書き込み(String.Join(vbCrLf, 一覧), flbwd.SelectedPath & "\" & ファイル名)
        MsgBox(flbwd.SelectedPath & "\" & ファイル名 & vbCrLf & "に出力しました。")
    End Sub
#End Region

End Class

''' <summary>
''' ショートカットキーの設定 (opened by the start menu's option of that name): whether the question screen's Ctrl+Alt keys are
''' on, and the key of each (demo and explanation, reset, judging), through Dalrorio's properties; under the premium system
''' they belong to the user's record, which is sent to the service.
''' </summary>
Public Class ショートカットキーの設定
    Inherits Form

    Friend ck有効 As New CheckBox With {.Text = "ショートカットキーを有効にする", .AutoSize = True}
    Friend cmbデモと解説 As ComboBox = キー一覧()
    Friend cmbリセット As ComboBox = キー一覧()
    Friend cmb判定 As ComboBox = キー一覧()
    Friend WithEvents btnOK As New Button With {.Text = "OK"}

    Private Shared Function キー一覧() As ComboBox
        Dim c As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        For k = Keys.A To Keys.Z
            c.Items.Add(CType(k, Keys))
        Next
        Return c
    End Function

    Public Sub New()
        Text = "ショートカットキーの設定"
        AutoSize = True
        StartPosition = FormStartPosition.CenterParent
        Dim t As New TableLayoutPanel With {.Dock = DockStyle.Fill, .AutoSize = True, .ColumnCount = 2}
        Dim キャンセル As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel}
        For Each x In {("", CType(ck有効, Control)), ("デモと解説：Ctrl + Alt +", cmbデモと解説), ("リセット：Ctrl + Alt +", cmbリセット),
                       ("判定：Ctrl + Alt +", cmb判定), ("", btnOK), ("", キャンセル)}
            t.Controls.Add(New Label With {.Text = x.Item1, .AutoSize = True})
            t.Controls.Add(x.Item2)
        Next
        Controls.Add(t)
        AcceptButton = btnOK
        CancelButton = キャンセル
        ck有効.Checked = Dalrorio.ショートカットキー有効
        cmbデモと解説.SelectedItem = CType(Dalrorio.ショートカットキー_デモと解説, Keys)
        cmbリセット.SelectedItem = CType(Dalrorio.ショートカットキー_リセット, Keys)
        cmb判定.SelectedItem = CType(Dalrorio.ショートカットキー_判定, Keys)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dalrorio.ショートカットキー有効 = ck有効.Checked
        Dalrorio.ショートカットキー_デモと解説 = CInt(cmbデモと解説.SelectedItem)
        Dalrorio.ショートカットキー_リセット = CInt(cmbリセット.SelectedItem)
        Dalrorio.ショートカットキー_判定 = CInt(cmb判定.SelectedItem)
        If psApp.プレミアムシステム有効 Then
            psApp.利用者.ショートカットキー = Dalrorio.ショートカットキー文字列
            Dim sc As New ServiceClientRun
            Do
                Try
                    sc.RunSub1(Of psService.利用者())(AddressOf psApp.Service.UpdateUsers, {psApp.利用者}, "利用者を更新しています")
                Catch ex As ServiceClientRunException
                    Continue Do
                End Try
                Exit Do
            Loop
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class

Partial Public Class psApp

    ''' <summary>
    ''' How far (minutes) a premium PC's clock may be from the service's; 0 (or no setting) is no check. One setting for
    ''' every PC: kept in the service's settings (Dalrorio).
    ''' </summary>
    Public Shared Property PC時刻許容誤差範囲 As Integer
        Get
            Return CInt(Dalrorio.GetRegistryCloud(サブキー区分Cloud.Dalrorio, "PC時刻許容誤差範囲", "0"))
        End Get
        Set(value As Integer)
            Dalrorio.SetRegistryCloud(サブキー区分Cloud.Dalrorio, "PC時刻許容誤差範囲", CStr(value))
        End Set
    End Property

    ''' <summary>This PC's readings of its clock sent to the service, returned with the service's (the _WCF readings).</summary>
    Public Shared Function Azure時刻検証() As psService.Azure時刻検証
        Dim 今 = Date.Now
        Dim x As New psService.Azure時刻検証 With {.Now_Client = 今, .NowToLocalTime_Client = 今.ToLocalTime, .NowToUniversalTime_Client = 今.ToUniversalTime}
        Dim sc As New ServiceClientRun
        Do
            Try
                Return sc.RunFunc1(Of psService.Azure時刻検証, psService.Azure時刻検証)(AddressOf Service.AddAzure時刻検証, x, "時刻を確認しています")
            Catch ex As ServiceClientRunException
            End Try
        Loop
    End Function

    ''' <summary>The check at the premium login: False (after saying so) when this PC's clock is further from the service's than PC時刻許容誤差範囲.</summary>
    Public Shared Function PC時刻が許容誤差範囲内か() As Boolean
        Dim 範囲 = PC時刻許容誤差範囲
        If 範囲 <= 0 Then Return True
        Dim x = Azure時刻検証()
        Dim 誤差 = (x.NowToUniversalTime_WCF.Value - x.NowToUniversalTime_Client.Value).Duration
        If 誤差.TotalMinutes <= 範囲 Then Return True
        MsgBox("PCの時刻が正しくありません（" & CInt(誤差.TotalMinutes) & "分のずれ）。PCの時刻を合わせてから、もう一度起動してください。", MsgBoxStyle.Exclamation)
        Return False
    End Function

End Class
