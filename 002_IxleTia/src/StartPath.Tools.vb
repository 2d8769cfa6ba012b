' Dialogs the menus of frm_Index / frm_問題 / frm_スタートメニュー and DalrorioCloud's question upload open:
' feedback, ranking, mastery change, the checkbox-list selecter and the update-information entry.

''' <summary>項目をチェックで選ぶダイアログ。OK はひとつ以上チェックされているときだけ閉じる。</summary>
Public Class チェックボックスリストSelecter
    Inherits Form

    ''' <summary>
    ''' CheckOnClick makes a single click toggle an item's check instead of first selecting it.
    ''' </summary>
    Friend WithEvents CheckedListBox1 As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
    Friend WithEvents btnすべて選択 As New Button With {.Text = "すべて選択", .Location = New Point(6, 6), .Width = 90}
    Friend WithEvents OK_Button As New Button With {.Text = "OK", .Location = New Point(140, 6)}
    Friend WithEvents Cancel_Button As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(221, 6)}

    Public Sub New()
        Dim 下 As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        下.Controls.AddRange({btnすべて選択, OK_Button, Cancel_Button})
        Controls.Add(CheckedListBox1)
        Controls.Add(下)
        ClientSize = New Size(304, 300)
        StartPosition = FormStartPosition.CenterScreen
        ' Esc triggers Cancel_Button, which closes with Cancel.
        CancelButton = Cancel_Button
    End Sub

    ''' <summary>
    ''' Public, so callers can check every item before the dialog is shown.
    ''' </summary>
    Public Sub btnすべて選択_Click(sender As Object, e As EventArgs) Handles btnすべて選択.Click
        For i = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    ''' <summary>
    ''' OK_Button carries no DialogResult, so this handler is the only way to close with OK, and
    ''' only with at least one checked item.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If CheckedListBox1.CheckedItems.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161119125756179", "IxleTia.LocalizeResourceString")) : Exit Sub
        End If
        DialogResult = DialogResult.OK
    End Sub

    Private Sub チェックボックスリストSelecter_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = DalrorioIcon
    End Sub
End Class

''' <summary>選んだ問題の習熟度を A／B／C から選ぶ。選んだボタンの Text が習熟度になる。</summary>
Public Class 習熟度を個別に変更
    Inherits Form

    Friend WithEvents GroupBox1 As New GroupBox With {.Text = "習熟度", .Location = New Point(12, 8), .Size = New Size(200, 52)}

    Public Sub New()
        Text = "習熟度を個別に変更"
        ' Indexing the string "ABC" yields the characters A, B and C; the buttons sit at x = 12,
        ' 72 and 132 within the group box.
        For i = 0 To 2
            ' All three buttons share the group box, so checking one unchecks the others; none is
            ' checked at first.
            GroupBox1.Controls.Add(New RadioButton With {.Text = "ABC"(i), .Location = New Point(12 + i * 60, 20), .AutoSize = True})
        Next
        ' OK closes with OK even when no button is checked, so callers must handle having no
        ' level.
        Controls.AddRange({GroupBox1,
                           New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(56, 70)},
                           New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(137, 70)}})
        ClientSize = New Size(224, 104)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        ' Centred on the owner form rather than the screen.
        StartPosition = FormStartPosition.CenterParent
    End Sub
End Class

''' <summary>
''' 問題情報のアップロードに付けるアップデート情報（概要・詳細・スタッフコメント・準自動アップデート）の入力。
''' Getアップデート が入力からアップデートを作る。
''' </summary>
Public Class psアップデート情報入力
    Inherits Form

    Friend WithEvents txtアップデート概要 As New TextBox With {.Location = New Point(120, 12), .Width = 330}
    Friend WithEvents txtアップデート詳細 As New TextBox With {.Location = New Point(120, 42), .Size = New Size(330, 80), .Multiline = True}
    Friend WithEvents txtスタッフコメント As New TextBox With {.Location = New Point(120, 130), .Width = 330}
    Friend WithEvents ck準自動アップデート As New CheckBox With {.Text = "準自動アップデート", .Location = New Point(120, 160), .AutoSize = True}

    Public Sub New()
        Text = "アップデート情報入力"
        Controls.AddRange({New Label With {.Text = "アップデート概要", .Location = New Point(12, 15), .AutoSize = True},
                           New Label With {.Text = "アップデート詳細", .Location = New Point(12, 45), .AutoSize = True},
                           New Label With {.Text = "スタッフコメント", .Location = New Point(12, 133), .AutoSize = True},
                           txtアップデート概要, txtアップデート詳細, txtスタッフコメント, ck準自動アップデート,
                           New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(294, 190)},
                           New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(375, 190)}})
        ClientSize = New Size(462, 224)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>
    ''' Each call reads the text boxes as they are at that moment, so it can be called after the
    ''' dialog closes; a call in a loop gives every update its own UtcNow.
    ''' </summary>
    Public Function Getアップデート(ByVal アップデート区分 As DalrorioCloudService.UpdateType, ByVal 科目ID As String, ByVal コンテナ名 As String, ByVal ブロブ名 As String) As DalrorioCloudService.アップデート
        Return New DalrorioCloudService.アップデート With {.アップデート区分 = アップデート区分, .科目ID = 科目ID, .コンテナ名 = コンテナ名, .ブロブ名 = ブロブ名,
            .アップデート時刻 = Date.UtcNow, .アップデート概要 = txtアップデート概要.Text, .アップデート詳細 = txtアップデート詳細.Text,
            .スタッフコメント = txtスタッフコメント.Text, .準自動アップデート = ck準自動アップデート.Checked}
    End Function
End Class

''' <summary>
''' ナレローへのフィードバック。本文に呼び出し元・スクール・科目を添えてメールソフトで送る。
''' 画面イメージを付けるときは呼び出し元の画面を AdminData\FeedbackImages に保存して、そのパスを本文に書く。
''' </summary>
Public Class psフィードバック
    Inherits Form

    ''' <summary>
    ''' The member name is written into the feedback body, and frm_スタートメニュー alone gets no subject ID
    ''' line.
    ''' </summary>
    Public Enum Invoker
        frm_Index
        frm_問題
        frm_スタートメニュー
        ps管理ツール
    End Enum

    Private ReadOnly m_Invoker As Invoker
    Friend WithEvents txtフィードバック As New TextBox With {.Location = New Point(12, 12), .Size = New Size(400, 180), .Multiline = True, .ScrollBars = ScrollBars.Vertical}
    Friend WithEvents ck画面イメージ As New CheckBox With {.Text = "画面のイメージを添付する", .Location = New Point(12, 202), .AutoSize = True, .Checked = True}
    Friend WithEvents btn送信 As New Button With {.Text = "送信", .Location = New Point(256, 198)}

    Public Sub New(ByVal 呼び出し元 As Invoker)
        m_Invoker = 呼び出し元
        Text = "ナレローへのフィードバック"
        Dim キャンセル As New Button With {.Text = "キャンセル", .Location = New Point(337, 198)}
        ' Cancel closes the form directly rather than through a DialogResult.
        AddHandler キャンセル.Click, Sub() Close()
        Controls.AddRange({txtフィードバック, ck画面イメージ, btn送信, キャンセル})
        ClientSize = New Size(424, 232)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub btn送信_Click(sender As Object, e As EventArgs) Handles btn送信.Click
        ' A blank or whitespace-only message sends nothing and keeps the form open.
        If txtフィードバック.Text.Trim = "" Then Exit Sub
        ' With no school logged in, the null-conditional leaves the school ID empty.
        Dim 本文 = txtフィードバック.Text & vbCrLf & vbCrLf & "画面：" & m_Invoker.ToString & vbCrLf & "スクールID：" & psApp.スクール?.スクールID
        If m_Invoker <> Invoker.frm_スタートメニュー Then 本文 &= vbCrLf & "科目ID：" & Dalrorio.科目?.科目ID
        ' A screenshot is taken only when the caller shows this form with an owner; otherwise no
        ' image is saved, even with the box ticked.
        If ck画面イメージ.Checked AndAlso Owner IsNot Nothing Then
            Dim 画像 = Dalrorio.GetPath(DalrorioPath.FeedbackImages) & "\" & Now.ToString("yyyyMMddHHmmss") & ".png"
            ' The bitmap matches the owner's outer size, so the title bar and borders are captured
            ' as well.
            Using bmp As New Bitmap(Owner.Width, Owner.Height)
                Owner.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                bmp.Save(画像, Drawing.Imaging.ImageFormat.Png)
            End Using
            本文 &= vbCrLf & "画面イメージ：" & 画像
        End If
        ' Subject and body are percent-encoded so line breaks and Japanese text survive in the
        ' mailto link.
        CommonCode.Mailto(Uri.EscapeDataString(Text), Uri.EscapeDataString(本文))
        Close()
    End Sub
End Class

''' <summary>
''' 利用者のコースでの科目のランキング（クリア、習熟度A、B、ボーナスポイントの順に多い順）。自分の行は「あなた」。
''' </summary>
Public Class psランキング
    Inherits Form

    Friend WithEvents lvランキング As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

    Public Sub New(ByVal 科目ID As String)
        Text = "ランキング - " & Dalrorio.科目マスターc.FindBy科目ID(科目ID)?.科目名
        For Each 列 In {"順位", "利用者", "クリア", "A", "B", "ボーナス"}
            ' The user column is 100 wide and every other column 60.
            lvランキング.Columns.Add(列, If(列 = "利用者", 100, 60))
        Next
        Controls.Add(lvランキング)
        ClientSize = New Size(420, 360)
        StartPosition = FormStartPosition.CenterScreen
        Dim 一覧 As psService.ポイントサマリー() = Nothing
        Dim sc As New ServiceClientRun
        Do
            Try
                一覧 = sc.RunFunc2(Of Integer, String(), psService.ポイントサマリー())(AddressOf psApp.Service.GetRangeポイントサマリーByコースID, psApp.利用者.コースID.Value, {科目ID}, "")
            Catch ex As ServiceClientRunException
                Continue Do
            End Try
            Exit Do
        Loop
        Dim 順位 = 0
        ' Rows are filtered by subject once more and sorted by clears, then A, B and bonus points;
        ' ties still get consecutive ranks in the order the service sent them, e.g. two users with
        ' 10/5/2/0 become 1 and 2.
        For Each p In If(一覧, {}).Where(Function(x) x.科目ID = 科目ID).OrderByDescending(Function(x) x.クリア.GetValueOrDefault).
                ThenByDescending(Function(x) x.A.GetValueOrDefault).ThenByDescending(Function(x) x.B.GetValueOrDefault).ThenByDescending(Function(x) x.ボーナスポイント.GetValueOrDefault)
            順位 += 1
            ' Only the logged-in user's row is labelled; every other user's name cell is left
            ' blank.
            lvランキング.Items.Add(New ListViewItem({順位.ToString, If(p.利用者ID = psApp.利用者.利用者ID, "あなた", ""),
                p.クリア.GetValueOrDefault.ToString, p.A.GetValueOrDefault.ToString, p.B.GetValueOrDefault.ToString, p.ボーナスポイント.GetValueOrDefault.ToString}))
        Next
    End Sub
End Class
