' Sets up the subject index screen when it loads. It styles the panels and builds a two-line title
' from localized strings and the current subject name. It then shows, hides or disables controls
' by subject kind (exam, CAL, regular, dummy), premium state and staff login. For CAL subjects the
' mode picker gives way to a summary line, and a mastery bar is built from counts of A, B and
' other rows in the list view. The mode-change handler is called directly once and only attached
' with AddHandler at the end of Load. The link labels open the planning and ranking dialogs only
' when the user has a course ID.
Partial Public Class frm_Index
    Inherits System.Windows.Forms.Form

    Private Sub frm_Index_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = DalrorioIcon

        AllControls設定(Me, New Control() {lbl問題ありません, ボタンパネル}, False)
        Controlsカスタム設定(ボタンパネル, BaseColor3, False)
        lbl問題ありません.BackColor = Color.White
        ' Right-aligns the logo inside PanelU with a 10-pixel margin; a 600-wide panel and
        ' 100-wide logo put its left edge at 490.
        Logo.Left = PanelU.Width - Logo.Width - 10
        Logo.BackColor = BaseColor3
        ' Each panel gets a banner bitmap sized to its own width; the three calls differ only in
        ' that width.
        PanelU.BackgroundImage = GetBitmapBanner(PanelU.Width, 1, 400)
        PanelB.BackgroundImage = GetBitmapBanner(PanelB.Width, 1, 400)
        PanelBB.BackgroundImage = GetBitmapBanner(PanelBB.Width, 1, 400)

        'ナレローのタイトルパネルはデフォルトで表示されており、科目によっては
        'タイトルが2行になったり短くなったりするが、短くなった場合の余白を保つため
        'にタイトルパネルのサイズを指定しておく。
        Me.タイトル.Size = New Size(480, 63)

        ' Uses the same resource key as the first title line below, so the caption and the title
        ' start with the same text.
        Me.Text = GetResourceString("r161116115418267", "IxleTia.LocalizeResourceString")

        Me.lblクリアスター.Text = ""
        ' The subject name is read from 科目マスターc before the Nothing check on Dalrorio.科目, so it
        ' does not depend on that check.
        Dim 科目名 As String = Dalrorio.科目マスターc.CurrentObject.科目名
        If Dalrorio.科目 IsNot Nothing AndAlso Dalrorio.科目.指導書が搭載されている Then
            ' When a teaching guide is loaded, the second title line gets an extra localized
            ' suffix after the subject name.
            Me.タイトル.Text = " " + GetResourceString("r161116115418267", "IxleTia.LocalizeResourceString") + vbCrLf + " " + 科目名 + " " + GetResourceString("r161116115534327", "IxleTia.LocalizeResourceString")
        Else
            Me.タイトル.Text = " " + GetResourceString("r161116115418267", "IxleTia.LocalizeResourceString") + vbCrLf + " " + 科目名
        End If

        ' 42 pixels, the bar height used when the clear bar is not drawn as stars.
        Dim 高さ As Integer = 7 * 6
        If Not クリアバーを星で表示する Then
            ' Top is shifted before Height changes so the bottom edge stays put; a bar 20 high
            ' moves up 22 and becomes 42. Swapping the two lines would make the difference zero.
            pn習熟度バー.Top -= (高さ - pn習熟度バー.Height)
            pn習熟度バー.Height = 高さ
        End If

        ' CAL subjects hide the mode picker and show the info label, which is filled later in this
        ' method.
        If Dalrorio.科目マスター.CAL Then
            Me.cmb学習モード.Visible = False
            Me.lbl学習モード.Visible = False
            lblCAL情報.Text = ""
            lblCAL情報.Visible = True
        Else
            ' Five localized mode names; the first is also the default text set below.
            cmb学習モード.Items.AddRange(New String() {GetResourceString("r161116125850575", "IxleTia.LocalizeResourceString"), GetResourceString("r161116125915517", "IxleTia.LocalizeResourceString"), GetResourceString("r161116125939206", "IxleTia.LocalizeResourceString"), GetResourceString("r161116130014779", "IxleTia.LocalizeResourceString"), GetResourceString("r161116130036936", "IxleTia.LocalizeResourceString")})
            lblCAL情報.Visible = False
            ' The list view click handler is attached only for non-CAL subjects.
            AddHandler myListView.MouseClick, AddressOf myListView_MouseClick
        End If

        ' Both premium branches set the standard mode; only the link visibility below depends on
        ' premium.
        If Not Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.ダミー科目 Then
            If Dalrorio.科目.プレミアムシステム有効 Then
                cmb学習モード.Text = GetResourceString("r161116125850575", "IxleTia.LocalizeResourceString")
                lbl学習モード.Text = Get学習モードメッセージ(学習モード区分.標準モード)
            Else
                cmb学習モード.Text = GetResourceString("r161116125850575", "IxleTia.LocalizeResourceString")
                lbl学習モード.Text = Get学習モードメッセージ(学習モード区分.標準モード)
            End If

            With Dalrorio.科目
                rtxtLearningInfomation.Text = .ポイントサマリー情報_Horizontal

                ' The exam check comes first, so a subject flagged both exam and CAL takes the
                ' exam branch.
                If .科目マスター.試験 Then
                    '試験
                    lblクリアスター.Visible = False
                    pn習熟度バー.Visible = False
                    rtxtLearningInfomation.Visible = False
                    llbl学習計画.Visible = False
                    llblポイントについて.Visible = False
                    llblランキング.Visible = False
                ElseIf .科目マスター.CAL Then
                    'CAL科目
                    lblクリアスター.Visible = False
                    pn習熟度バー.Visible = True
                    rtxtLearningInfomation.Visible = True
                    llbl学習計画.Visible = False
                    llblポイントについて.Visible = False
                    llblランキング.Visible = False
                Else
                    'レギュラー科目
                    If .プレミアムシステム有効 Then
                        lblクリアスター.Visible = True
                        pn習熟度バー.Visible = True
                        rtxtLearningInfomation.Visible = True
                        llbl学習計画.Visible = True
                        llblポイントについて.Visible = True
                        llblランキング.Visible = True
                    Else
                        lblクリアスター.Visible = True
                        pn習熟度バー.Visible = True
                        rtxtLearningInfomation.Visible = True
                        llbl学習計画.Visible = False
                        llblポイントについて.Visible = False
                        llblランキング.Visible = False
                    End If
                End If

                menu指導書の印刷.Visible = Dalrorio.科目.指導書が搭載されている
                ' Resets the judgement test mode to disabled on every load of a non-dummy subject.
                Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効
            End With
        Else
            'ダミー科目なら
            cmb学習モード.Text = GetResourceString("r161116125850575", "IxleTia.LocalizeResourceString")
            ' For dummy subjects every control that starts learning or opens tools is disabled.
            cmb学習モード.Enabled = False
            btnGO.Enabled = False
            btn学習開始.Enabled = False
            btnツール.Enabled = False
            llbl解説.Enabled = False
            txt問題文.Enabled = False
            llbl学習計画.Visible = False
            llblポイントについて.Visible = False
            llblランキング.Visible = False
            Me.習熟度バー.Visible = False
        End If

        ' The staff-only items on both the form menu and the list view context menu follow スタッフ専用.
        Me.menuスタッフ専用.Visible = スタッフ専用
        Me.contextListViewSeparator.Visible = スタッフ専用
        Me.menuスタッフ専用lv.Visible = スタッフ専用
        myListView.ContextMenuStrip = Me.contextListView

        ' Outside staff login or the premium default the feedback menu is hidden. Inside it,
        ' admins and users follow ナレローへのフィードバック有効, and main operators and logged-out users never
        ' see it.
        If psApp.スタッフログイン OrElse psApp.プレミアムシステム有効_初期値 Then
            Select Case psApp.ログイン区分
                Case ログイン区分.管理者
                    Me.menuナレローへのフィードバック.Visible = ナレローへのフィードバック有効
                Case ログイン区分.メイン運用者
                    Me.menuナレローへのフィードバック.Visible = False
                Case ログイン区分.利用者
                    Me.menuナレローへのフィードバック.Visible = ナレローへのフィードバック有効
                Case ログイン区分.未ログイン
                    Me.menuナレローへのフィードバック.Visible = False
            End Select
        Else
            Me.menuナレローへのフィードバック.Visible = False
        End If

        ' The welcome dialog appears unless the registry flag is set or the form was reached from
        ' a question.
        If GetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", False) = False AndAlso Not 問題より遷移 Then
            Dim dlg As New ナレローへようこそ(False)
            dlg.picご利用の手引き.Image = GetResourceObject(Of Bitmap)("MainMenu", "IxleTia.LocalizeResourceObject")
            dlg.Owner = Me
            dlg.Text = GetResourceString("r161115163904198", "IxleTia.LocalizeResourceString")
            dlg.ShowDialog()
            ' Checking the box stores True, so later loads skip the dialog.
            If dlg.ck表示しない.Checked Then
                SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
            End If
        End If

        ' Called with Nothing arguments to apply the current mode once, so the handler must
        ' tolerate a null sender and e.
        cmb学習モード_SelectedIndexChanged(Nothing, Nothing)

        If Dalrorio.科目マスター.CAL Then
            ' Combines the deviation rounded to two decimals, the start time parsed and converted
            ' to local time, and the list view row count as the question count.
            lblCAL情報.Text = "直前CAT偏差値：" + 小数点以下文字列表現(Dalrorio.CALManager.基準CAT偏差値, 2) + "　実施日：" + CType(DateTime.Parse(CStr(Dalrorio.CALManager.基準CATログ.試験開始時間.Value)).ToLocalTime, String) + "　問題数：" + CStr(myListView.Items.Count) + "問"
            ' OrElse binds looser than AndAlso, so 研究開発_telvibex alone is enough. Otherwise the
            ' setting must be non-Nothing and true. A result of 0.75 shows as "75%".
            If 研究開発_telvibex OrElse Dalrorio.CALManager.CAT環境設定.目標正答確率指定有効 IsNot Nothing AndAlso CBool(Dalrorio.CALManager.CAT環境設定.目標正答確率指定有効) Then
                lblCAL情報.Text += "　目標正答確率：" + CStr(Dalrorio.CALManager.目標正答確率結果 * 100) + "%"
            End If

            ' Rows are counted by their third sub-item: "A", "B", anything else counts as C. Rows
            ' A, B, B, X give 1, 2, 1. Each row needs at least three sub-items.
            Dim Aクリア数 As Integer
            Dim Bクリア数 As Integer
            Dim Cクリア数 As Integer
            For Each i As ListViewItem In myListView.Items
                Select Case i.SubItems(2).Text
                    Case "A"
                        Aクリア数 += 1
                    Case "B"
                        Bクリア数 += 1
                    Case Else
                        Cクリア数 += 1
                End Select
            Next

            ' A 450 by 10 bar without a frame, drawn on BaseColor2.
            Dim y As New 習熟度バー(New Size(450, 10))
            y.バーに枠を付ける = False
            y.キャンバスカラー = BaseColor2
            Dim s As New 習熟度構成(Aクリア数, Bクリア数, Cクリア数, 0, 0)
            y.最大クリア = 0
            y.クリア = 0
            lblクリアスター.Text = ""
            ' The bar shows the A/B/C shares, and the info text is replaced by the composition's
            ' ToString, overwriting the point summary set earlier.
            Me.習熟度バー.Image = y.Get習熟度バーWithキャンバス(s.習熟度A, s.習熟度B, s.習熟度C)
            Me.rtxtLearningInfomation.Text = s.ToString()
        End If

        ' The application-school items on both menus appear only for question-collection subjects
        ' in development mode.
        If Dalrorio.科目マスター.問題募集科目 AndAlso 問題募集科目開発モード Then
            menu応募スクール登録.Visible = True
            menu応募スクール登録lv.Visible = True
            menu応募スクール表示.Visible = True
            menu応募スクール表示lv.Visible = True
            sep応募スクール.Visible = True
            sep応募スクールlv.Visible = True
        End If

        ' Attached last, so the AddRange and Text settings above do not raise it through this
        ' handler.
        AddHandler cmb学習モード.SelectedIndexChanged, AddressOf cmb学習モード_SelectedIndexChanged
    End Sub

    Private Sub menuナレローへのフィードバック_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuナレローへのフィードバック.Click
        ' Shown non-modally with this form as owner.
        Dim フィードバック = New psフィードバック(psフィードバック.Invoker.frm_Index)
        フィードバック.Owner = Me
        フィードバック.Show()
    End Sub


    Private Sub llbl学習計画_Click(sender As Object, e As EventArgs) Handles llbl学習計画.Click
        ' Without a course ID only a message is shown; the ranking link makes the same check.
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(GetResourceString("r170127150220510", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        Dim dlg As New ps学習計画
        dlg.ShowDialog()
    End Sub

    Private Sub llblランキング_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llblランキング.LinkClicked
        If psApp.利用者.コースID Is Nothing Then
            MsgBox(GetResourceString("r161115173424597", "IxleTia.LocalizeResourceString"))
            Exit Sub
        End If

        ' Opens the ranking modally for the current subject's ID.
        Dim dlg As New psランキング(Dalrorio.科目.科目ID)
        dlg.ShowDialog()
    End Sub

    Private Sub llblポイントについて_Click(sender As Object, e As EventArgs) Handles llblポイントについて.Click
        ' Joins three localized strings with line breaks into one information box.
        Dim m As String = GetResourceString("r161115174106249", "IxleTia.LocalizeResourceString") + vbCrLf
        m += GetResourceString("r161115174129519", "IxleTia.LocalizeResourceString") + vbCrLf
        m += GetResourceString("r161115174152927", "IxleTia.LocalizeResourceString")
        MsgBox(m, MsgBoxStyle.Information)
    End Sub

#Region "@ Properties"
    ''' <summary>
    ''' Set by the caller before the form loads; when True the welcome dialog is skipped.
    ''' </summary>
    Public Property 問題より遷移 As Boolean
#End Region

End Class
