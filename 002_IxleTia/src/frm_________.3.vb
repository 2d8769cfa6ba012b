Imports System.Data.SqlClient
Imports Microsoft.WindowsAzure
Imports Ionic.Zip

Partial Public Class frm_スタートメニュー
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shadows rather than Overrides: only calls made through a frm_スタートメニュー reference reach this
    ''' version, while a call through a plain Form variable runs the base ShowDialog and gets the
    ''' standard DialogResult.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult区分
        ' The standard result from the base call is dropped. m_MyDialogResult has to be set by the
        ' form before it closes, and nothing here resets it, so reopening the same instance
        ' returns the earlier value if no new one is set.
        MyBase.ShowDialog()
        Return m_MyDialogResult
    End Function

    ''' <summary>
    ''' The result StartUp's screen switch reads. なし (0) is what a window closed without a choice
    ''' returns.
    ''' </summary>
    Public Enum DialogResult区分
        なし
        OK
        ナレロー再起動
        管理ツール
        運用ツール
        ナレロー終了
    End Enum

    ''' <summary>Declared for the versions being worked on (対象Versions); no member is read yet.</summary>
    Public Class Versions
    End Class

    ''' <summary>The subject import's pairs: target subject ID → source subject ID.</summary>
    Private ReadOnly Property Correspondence As Dictionary(Of String, String)
        Get
            If m_Correspondence Is Nothing Then m_Correspondence = New Dictionary(Of String, String)
            Return m_Correspondence
        End Get
    End Property

    ''' <summary>One product of the product master with the text the product information export writes.</summary>
    Public Class 製品情報
        Public Property 製品ID As String
        Public Property 製品名 As String
        Public Property 製品情報文字列 As String
    End Class

    ''' <summary>The products of the product master (SetupSettings.ini), each with its subjects.</summary>
    Public Class 製品情報c
        Inherits List(Of 製品情報)

        Public Sub New()
            For Each k製品 As 製品マスター In Dalrorio.製品マスターc
                Dim 文字列 As String = "製品ID：" & k製品.製品ID & vbCrLf & "製品名：" & k製品.製品名 & vbCrLf & "科目："
                For Each k科目マスター In Dalrorio.科目マスターc.FindBy科目ID(k製品.科目ID)
                    文字列 &= vbCrLf & k科目マスター.科目ID & vbTab & k科目マスター.科目名
                Next
                Add(New 製品情報 With {.製品ID = CStr(k製品.製品ID), .製品名 = k製品.製品名, .製品情報文字列 = 文字列})
            Next
        End Sub

        Public Function FindBy製品ID(ByVal 製品ID As String) As 製品情報
            Return Me.FirstOrDefault(Function(x) x.製品ID = 製品ID)
        End Function
    End Class

    Private Sub frm_スタートメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = DalrorioIcon
        AllControls設定(Me, New Control() {lbl科目ありません, ボタンパネル}, False)
        Controlsカスタム設定(ボタンパネル, BaseColor3, False)
        PanelU.BackgroundImage = GetBitmapBanner(PanelU.Width, 1, 400)
        PanelB.BackgroundImage = GetBitmapBanner(PanelB.Width, 1, 400)

        ' The subjects with their question data and the user's learning data, bound as the
        ' direct-link start binds them (Subjects.ini with the subject master).
        Dalrorio.科目バインド()
        Dalrorio.XML関連バインド()

        menuスタッフ専用.Visible = スタッフ専用
        SeparatorStaff.Visible = スタッフ専用
        menu研究開発.Visible = 研究開発有効
        ライセンス認証メニューの設定()
        ' As on the index screen, the study plan, point and ranking links belong to the premium system.
        llbl学習計画.Visible = psApp.プレミアムシステム有効
        llblポイントについて.Visible = psApp.プレミアムシステム有効
        llblランキング.Visible = psApp.プレミアムシステム有効

        menuサウンドOFF.Checked = Dalrorio.PersonalSettings.SoundOFF
        menu完成例を表示しない.Checked = 完成例を表示しない
        menuタスクバーを常に表示する.Checked = タスクバーを常に表示する
        menuOfficeインストールチェックを無効にする.Checked = Officeインストールチェックを無効にする
        menuOffice起動時に型のキャストをしない.Checked = Office起動時に型のキャストをしない
        menu動画をInternetExplorerで再生する.Checked = 動画をInternetExplorerで再生する
        menuシミュレーションサイズ自動調整を無効にする.Checked = シミュレーションサイズ自動調整を無効にする
        menu自動アップデートを無効にする.Checked = 自動アップデートを無効にする
        menu既定のフォルダの場所を指定する.Checked = 既定のフォルダの場所を指定する
        menuナレロー二重チェックを無効にする.Checked = ナレロー二重起動チェックを無効にする
        menuOffice起動チェックを無効にする.Checked = Office起動チェックを無効にする
        menuOffice起動チェックを無効にする_staff.Checked = Office起動チェックを無効にする
        menuインストール科目表示.Checked = CBool(GetRegistry(サブキー区分.CurrentUser_Dalrorio, "DisplayInstalledSubjects", False))

        Select Case Dalrorio.科目モード
            Case 科目モード.学習 : rb学習.Checked = True
            Case 科目モード.試験 : rb試験.Checked = True
            Case Else : rbすべて.Checked = True
        End Select

        ' Set last: its CheckedChanged handler redraws the list when the value changes.
        menuすべての科目を表示.Checked = すべての科目を表示_スタッフ専用
        リスト再描画()

        ' Attached after setup, so setting the radio buttons above does not redraw the list.
        AddHandler rb学習.CheckedChanged, AddressOf rb科目モード_CheckedChanged
        AddHandler rb試験.CheckedChanged, AddressOf rb科目モード_CheckedChanged
        AddHandler rbすべて.CheckedChanged, AddressOf rb科目モード_CheckedChanged
    End Sub

    ''' <summary>
    ''' Lists the subjects of the master by category. Each item's Text is the subject ID (the
    ''' handlers of this form and StartUp read it); the items are grouped under the category name.
    ''' </summary>
    Private Sub リスト再描画()
        myListView.BeginUpdate()
        myListView.Items.Clear()
        myListView.Groups.Clear()
        myListView.Columns.Clear()
        myListView.Columns.Add("科目ID", 0, HorizontalAlignment.Left)
        myListView.Columns.Add("科目名", 400, HorizontalAlignment.Left)
        myListView.Columns.Add("状態", 100, HorizontalAlignment.Left)
        myListView.ShowGroups = isRunningXPOrLater

        For Each k科目マスター As 科目マスター In 表示する科目マスター()
            Dim item As New ListViewItem(k科目マスター.科目ID)
            item.SubItems.Add(k科目マスター.科目名)
            Select Case k科目マスター.科目ステータス区分
                Case 科目ステータス区分.ダミー科目
                    item.SubItems.Add("表示のみ")
                    item.ForeColor = Color.Gray
                Case 科目ステータス区分.インストール済
                    item.SubItems.Add("未認証")
                Case 科目ステータス区分.非表示科目
                    item.SubItems.Add("非表示")
                    item.ForeColor = Color.Gray
                Case Else
                    item.SubItems.Add("")
            End Select

            Dim グループ名 As String = If(k科目マスター.科目カテゴリ Is Nothing, k科目マスター.シリーズ区分.ToString, k科目マスター.科目カテゴリ.科目カテゴリ名)
            Dim グループ As ListViewGroup = myListView.Groups(グループ名)
            If グループ Is Nothing Then グループ = myListView.Groups.Add(グループ名, グループ名)
            item.Group = グループ
            myListView.Items.Add(item)
        Next

        lbl科目ありません.Visible = (myListView.Items.Count = 0)
        myListView.EndUpdate()
    End Sub

    ''' <summary>
    ''' The subjects for the chosen 科目モード. Per category one subject stands (科目カテゴリ表示区分): the
    ''' installed one fitting this PC, else the installed one of the newest Windows/Office version,
    ''' else its dummy; with インストール科目表示, every installed one. Subjects without a category stand
    ''' alone. Hidden subjects show only with the staff's すべての科目を表示.
    ''' </summary>
    Private Function 表示する科目マスター() As List(Of 科目マスター)
        Dim 一覧 As New List(Of 科目マスター)
        Dim すべて表示 As Boolean = すべての科目を表示_スタッフ専用
        Dim 対象 = Dalrorio.科目マスターc.Where(Function(x) Dalrorio.科目モード = 科目モード.すべて OrElse x.試験 = (Dalrorio.科目モード = 科目モード.試験)).ToList
        For Each k In 対象
            If すべて表示 Then
                一覧.Add(k)
                Continue For
            End If
            If k.科目ステータス区分 = 科目ステータス区分.非表示科目 Then Continue For
            Dim カテゴリ = k.科目カテゴリ
            If カテゴリ Is Nothing Then
                一覧.Add(k)
                Continue For
            End If

            Dim 同じカテゴリ = 対象.Where(Function(x) カテゴリ.科目ID.Contains(x.科目ID)).ToList
            Dim インストール済 = 同じカテゴリ.Where(Function(x) x.科目 IsNot Nothing).ToList
            Dim 表示区分 As 科目カテゴリ表示区分
            Dim 表示科目 As 科目マスター = インストール済.FirstOrDefault(Function(x) x.動作環境適合区分 = 動作環境適合区分.適合)
            If 表示科目 IsNot Nothing Then
                表示区分 = 科目カテゴリ表示区分.最適科目
            ElseIf インストール済.Count <> 0 Then
                表示区分 = 科目カテゴリ表示区分.インストールされている中でWindiwsOrOfficeVersionが最新の科目
                表示科目 = インストール済.OrderByDescending(Function(x) If(x.WindowsOrOffice, CInt(x.WindowsVersion), CInt(x.OfficeVersion))).First
            Else
                表示区分 = 科目カテゴリ表示区分.ダミー科目
                表示科目 = 同じカテゴリ.FirstOrDefault(Function(x) x.科目ステータス区分 = 科目ステータス区分.ダミー科目)
            End If

            If menuインストール科目表示.Checked AndAlso 表示区分 <> 科目カテゴリ表示区分.ダミー科目 Then
                If k.科目 IsNot Nothing Then 一覧.Add(k)
            ElseIf k Is 表示科目 Then
                一覧.Add(k)
            End If
        Next
        Return 一覧
    End Function

    ''' <summary>
    ''' Choosing a subject: StartUp then runs 科目初期設定 with the selected item's text and goes on
    ''' to the index screen, or to the exam start for an exam subject.
    ''' </summary>
    Private Sub btn次へ_Click(sender As Object, e As EventArgs) Handles btn次へ.Click, btnGO.Click, myListView.DoubleClick
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("科目を選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        m_MyDialogResult = DialogResult区分.OK
        Me.Close()
    End Sub

    Private Sub btn終了_Click(sender As Object, e As EventArgs) Handles btn終了.Click, btnFinish.Click
        m_MyDialogResult = DialogResult区分.ナレロー終了
        Me.Close()
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        Me.contextツール.Show(Me.btnツール, New Point(0, 0 - contextツール.Height))
    End Sub

    Private Sub btnヘルプ_Click(sender As Object, e As EventArgs) Handles btnヘルプ.Click
        Me.contextヘルプ.Show(Me.btnヘルプ, New Point(0, 0 - contextヘルプ.Height))
    End Sub

    Private Sub rb科目モード_CheckedChanged(sender As Object, e As EventArgs)
        ' The button turned off raises the event too; only the one turned on redraws.
        If Not CType(sender, RadioButton).Checked Then Exit Sub
        If rb学習.Checked Then
            Dalrorio.科目モード = 科目モード.学習
        ElseIf rb試験.Checked Then
            Dalrorio.科目モード = 科目モード.試験
        Else
            Dalrorio.科目モード = 科目モード.すべて
        End If
        リスト再描画()
    End Sub

    Private Sub myListView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles myListView.SelectedIndexChanged
        lbl動作環境メッセージ.Text = ""
        If myListView.SelectedItems.Count = 0 Then Exit Sub
        Select Case Dalrorio.科目マスターc.FindBy科目ID(myListView.SelectedItems(0).Text).動作環境適合区分
            Case 動作環境適合区分.Office未インストール
                lbl動作環境メッセージ.Text = "この科目に必要なOfficeがインストールされていません"
            Case 動作環境適合区分.OfficeVersion不適合
                lbl動作環境メッセージ.Text = "この科目はお使いのOfficeのバージョンと異なります"
            Case 動作環境適合区分.WindowsVersion不適合
                lbl動作環境メッセージ.Text = "この科目はお使いのWindowsのバージョンと異なります"
        End Select
    End Sub

#Region " オプション "
    Private Sub menuサウンドOFF_CheckedChanged(sender As Object, e As EventArgs) Handles menuサウンドOFF.CheckedChanged
        Dalrorio.PersonalSettings.SoundOFF = menuサウンドOFF.Checked
    End Sub

    Private Sub menu完成例を表示しない_CheckedChanged(sender As Object, e As EventArgs) Handles menu完成例を表示しない.CheckedChanged
        完成例を表示しない = menu完成例を表示しない.Checked
    End Sub

    Private Sub menuタスクバーを常に表示する_CheckedChanged(sender As Object, e As EventArgs) Handles menuタスクバーを常に表示する.CheckedChanged
        タスクバーを常に表示する = menuタスクバーを常に表示する.Checked
    End Sub

    Private Sub menuOfficeインストールチェックを無効にする_CheckedChanged(sender As Object, e As EventArgs) Handles menuOfficeインストールチェックを無効にする.CheckedChanged
        Officeインストールチェックを無効にする = menuOfficeインストールチェックを無効にする.Checked
    End Sub

    Private Sub menuOffice起動時に型のキャストをしない_CheckedChanged(sender As Object, e As EventArgs) Handles menuOffice起動時に型のキャストをしない.CheckedChanged
        Office起動時に型のキャストをしない = menuOffice起動時に型のキャストをしない.Checked
    End Sub

    Private Sub menu動画をInternetExplorerで再生する_CheckedChanged(sender As Object, e As EventArgs) Handles menu動画をInternetExplorerで再生する.CheckedChanged
        動画をInternetExplorerで再生する = menu動画をInternetExplorerで再生する.Checked
    End Sub

    Private Sub menuシミュレーションサイズ自動調整を無効にする_CheckedChanged(sender As Object, e As EventArgs) Handles menuシミュレーションサイズ自動調整を無効にする.CheckedChanged
        シミュレーションサイズ自動調整を無効にする = menuシミュレーションサイズ自動調整を無効にする.Checked
    End Sub

    Private Sub menu自動アップデートを無効にする_CheckedChanged(sender As Object, e As EventArgs) Handles menu自動アップデートを無効にする.CheckedChanged
        自動アップデートを無効にする = menu自動アップデートを無効にする.Checked
    End Sub

    Private Sub menuナレロー二重チェックを無効にする_Click(sender As Object, e As EventArgs) Handles menuナレロー二重チェックを無効にする.Click
        ナレロー二重起動チェックを無効にする = menuナレロー二重チェックを無効にする.Checked
    End Sub

    Private Sub menuインストール科目表示_CheckedChanged(sender As Object, e As EventArgs) Handles menuインストール科目表示.CheckedChanged
        SetRegistry(サブキー区分.CurrentUser_Dalrorio, "DisplayInstalledSubjects", menuインストール科目表示.Checked)
        リスト再描画()
    End Sub

    Private Sub menu既定のフォルダの場所を指定する_Click(sender As Object, e As EventArgs) Handles menu既定のフォルダの場所を指定する.Click
        ' Turning it on asks for the folder; cancelling leaves the setting off.
        If menu既定のフォルダの場所を指定する.Checked Then
            Dim dlg As New FolderBrowserDialog
            dlg.Description = "既定のフォルダの場所を指定してください"
            If dlg.ShowDialog() <> DialogResult.OK Then
                menu既定のフォルダの場所を指定する.Checked = False
                Exit Sub
            End If
            既定のフォルダの場所 = dlg.SelectedPath
        End If
        既定のフォルダの場所を指定する = menu既定のフォルダの場所を指定する.Checked
    End Sub
#End Region

    ''' <summary>
    ''' The licence staff tools (serial numbers) are for staff with administrator rights; the staff
    ''' login dialog calls this again after changing the login type.
    ''' </summary>
    Public Sub ライセンス認証メニューの設定()
        menuライセンス認証スタッフ.Visible = (Dalrorio.StaffLoginType = StaffLoginType.Administrator)
    End Sub

#Region " ツール "
    Private Sub menu学習内容を出力_Click(sender As Object, e As EventArgs) Handles menu学習内容を出力.Click
        ' The installed subjects chosen in the list, one row per question with its subject.
        Dim 科目IDs = myListView.SelectedItems.Cast(Of ListViewItem).Select(Function(x) x.Text).Where(Function(x) Dalrorio.科目c.FindBy科目ID(x) IsNot Nothing).ToArray
        If 科目IDs.Length = 0 Then
            MsgBox("科目を選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        frm_Index.学習内容をExcel形式出力(科目IDs, False, True)
    End Sub

    Private Sub llbl学習計画_Click(sender As Object, e As EventArgs) Handles llbl学習計画.Click
        ' As on the index screen: a study plan needs a course.
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(GetResourceString("r170127150220510", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        Dim dlg As New ps学習計画
        dlg.ShowDialog()
    End Sub

    Private Sub llblランキング_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblランキング.LinkClicked
        ' As on the index screen, for the subject chosen in the list.
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(GetResourceString("r161115173424597", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If
        If myListView.SelectedItems.Count = 0 Then
            MsgBox("科目を選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim dlg As New psランキング(myListView.SelectedItems(0).Text)
        dlg.ShowDialog()
    End Sub

    Private Sub llblポイントについて_Click(sender As Object, e As EventArgs) Handles llblポイントについて.Click
        Dim m As String = GetResourceString("r161115174106249", "IxleTia.LocalizeResourceString") + vbCrLf
        m += GetResourceString("r161115174129519", "IxleTia.LocalizeResourceString") + vbCrLf
        m += GetResourceString("r161115174152927", "IxleTia.LocalizeResourceString")
        MsgBox(m, MsgBoxStyle.Information)
    End Sub

    ''' <summary>The culture StartUp sets from the staff key's CultureInfo at the next start (default: none).</summary>
    Private Sub menuローカライズ_言語を指定する_Click(sender As Object, e As EventArgs) Handles menuローカライズ_言語を指定する.Click
        Dim リスト = New リストSelecter
        リスト.listリスト.MultiSelect = False
        リスト.listリスト.Columns.Clear()
        リスト.listリスト.Columns.Add("言語", 240, HorizontalAlignment.Left)
        リスト.lblMsg.Text = "言語を選択してください"
        For Each カルチャ In GetAllCultuers
            リスト.listリスト.Items.Add(New ListViewItem(カルチャ.ToString) With {.Tag = カルチャ})
        Next
        If リスト.ShowDialog() <> DialogResult.OK OrElse リスト.listリスト.SelectedItems.Count = 0 Then Exit Sub
        SetRegistry(サブキー区分.CurrentUser_Staff, "CultureInfo", GetCultureName(CType(リスト.listリスト.SelectedItems(0).Tag, カルチャ区分)))
        m_MyDialogResult = DialogResult区分.ナレロー再起動
        Me.Close()
    End Sub

    Private Sub btnコンテンツを追加_Click(sender As Object, e As EventArgs) Handles btnコンテンツを追加.Click, btnAddCntents.Click
        Dim frm = New コンテンツ追加
        If frm.ShowDialog() = DialogResult.OK Then 認証後に再起動()
    End Sub

    Private Sub menuシリアルNO検索_Click(sender As Object, e As EventArgs) Handles menuシリアルNO検索.Click
        Dim frm = New シリアルNO検索
        frm.ShowDialog()
    End Sub

    Private Sub menuデジタルライセンスカード_Click(sender As Object, e As EventArgs) Handles menuデジタルライセンスカード.Click
        Dim frm = New デジタルライセンスカード
        frm.ShowDialog()
    End Sub

    Private Sub menuMSIビルダ_Click(sender As Object, e As EventArgs) Handles menuMSIビルダ.Click
        Dim frm = New MSIBuilder
        frm.ShowDialog()
    End Sub

    Private Sub menuセットアップビルダ_Click(sender As Object, e As EventArgs) Handles menuセットアップビルダ.Click
        Dim frm = New セットアップBuilder
        frm.ShowDialog()
    End Sub

    Private Sub menu試験ビルダ_Click(sender As Object, e As EventArgs) Handles menu試験ビルダ.Click
        Dim frm = New 試験Builder
        frm.ShowDialog()
    End Sub

    Private Sub menu疑似ClientPC_Click(sender As Object, e As EventArgs) Handles menu疑似ClientPC.Click
        Dim frm = New FakeClientPC
        frm.ShowDialog()
    End Sub

    Private Sub menu実行速度測定_Click(sender As Object, e As EventArgs) Handles menu実行速度測定.Click
        Dim frm = New 実行速度測定
        frm.ShowDialog()
    End Sub

    Private Sub menu動画ファイルサイズ分析_Click(sender As Object, e As EventArgs) Handles menu動画ファイルサイズ分析.Click
        Dim frm = New 動画ファイルサイズ分析
        frm.ShowDialog()
    End Sub

    Private Sub menu購入チェック製品条件テスト_Click(sender As Object, e As EventArgs) Handles menu購入チェック製品条件テスト.Click
        Dim frm = New 購入チェック製品条件テスト
        frm.ShowDialog()
    End Sub

    Private Sub menuCAT開発支援ツール_Click(sender As Object, e As EventArgs) Handles menuCAT開発支援ツール.Click
        Dim frm = New CAT開発支援ツール
        frm.ShowDialog()
    End Sub
#End Region

#Region " ヘルプ "
    Private Sub menuバージョン情報_Click(sender As Object, e As EventArgs) Handles menuバージョン情報.Click
        MsgBox(ProductName & vbCrLf & "プログラム バージョン：" & ProgramVersion & vbCrLf & "コンテンツ バージョン：" & Dalrorio.Version, MsgBoxStyle.Information, menuバージョン情報.Text)
    End Sub

    Private Sub menuインストール履歴_Click(sender As Object, e As EventArgs) Handles menuインストール履歴.Click
        MsgBox(String.Join(vbCrLf, Dalrorio.インストール履歴c.Select(Function(x) x.製品ID & "：" & x.製品名)), MsgBoxStyle.Information, menuインストール履歴.Text)
    End Sub

    Private Sub menu個人情報同意書_Click(sender As Object, e As EventArgs) Handles menu個人情報同意書.Click
        Dim dlg As New Agreement_PrivacyPolicy(True)
        dlg.ShowDialog()
    End Sub

    Private Sub menuエラーログ_Click(sender As Object, e As EventArgs) Handles menuエラーログ.Click
        Dim dlg As New psエラーログ
        dlg.ShowDialog()
    End Sub
#End Region

End Class
