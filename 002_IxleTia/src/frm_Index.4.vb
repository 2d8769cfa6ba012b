' Handles the question list, the study-mode combo box and the tool menus on the index form. Each
' list row's Text holds a question ID; handlers parse it with CInt and look the question up
' through Dalrorio.問題c, then act on that 問題 or on shared state such as 現在の出題順, the sticky-note
' flags or the 習熟度 values. Most handlers first require at least one selected row, and several
' return at once for a ダミー科目 subject. The mode is always re-read from the combo box's localized
' Text. Every redraw or study start goes through Get学習モードFromコンボボックス.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms

Partial Public Class frm_Index
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the sticky-note icon only when the click lands on the subitem named "ふせん", and
    ''' stores the new state under the row's question ID.
    ''' </summary>
    Private Sub myListView_MouseClick(sender As Object, e As MouseEventArgs)
        If Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.ダミー科目 Then Exit Sub
        Dim item As ListViewItem = myListView.GetItemAt(e.X, e.Y)
        Dim subitem As ListViewItem.ListViewSubItem = item.GetSubItemAt(e.X, e.Y)
        If Not subitem Is Nothing AndAlso subitem.Name = "ふせん" Then
            ' Index 0 becomes 1 and stores True. Any other index, for example 1 or 2, falls to the
            ' Else branch, becomes 0 and stores False.
            If item.StateImageIndex = 0 Then
                item.StateImageIndex = 1
                Dalrorio.ふせんc.Setふせん(CInt(item.Text), True)
            Else
                item.StateImageIndex = 0
                Dalrorio.ふせんc.Setふせん(CInt(item.Text), False)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shows the first selected question's text and records its 出題順 as the current position in the
    ''' question collection.
    ''' </summary>
    Private Sub myListView_SelectedIndexChanged(sender As Object, e As EventArgs) Handles myListView.SelectedIndexChanged
        If Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.ダミー科目 Then Exit Sub
        If myListView.SelectedItems.Count = 0 Then Exit Sub
        Dim 問題 As 問題 = Dalrorio.問題c.FindBy問題ID(CInt(myListView.SelectedItems(0).Text))
        If Not 問題 Is Nothing Then
            Dalrorio.問題c.現在の出題順 = 問題.出題順
            ' An empty font name falls back to "MS UI Gothic". Otherwise the stored font name is
            ' used. Both use 9 points, so only the face varies per question.
            If 問題.問題文フォント = "" Then
                txt問題文.Font = New System.Drawing.Font("MS UI Gothic", 9)
            Else
                txt問題文.Font = New System.Drawing.Font(問題.問題文フォント, 9)
            End If
            txt問題文.Text = 問題.問題文
        Else
            ' An ID with no matching question clears the text box, so text from an earlier
            ' selection is not left on screen.
            txt問題文.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Plays the demo for the first selected row. The link label and the menu item share this
    ''' handler.
    ''' </summary>
    Private Sub llbl動画_Click(sender As Object, e As EventArgs) Handles llbl動画.LinkClicked, menu動画.Click
        If myListView.SelectedItems.Count = 0 Then Exit Sub
        Dim 問題 As 問題 = Dalrorio.問題c.FindBy問題ID(CInt(myListView.SelectedItems(0).Text))
        問題.デモを再生()
    End Sub

    ''' <summary>
    ''' Opens the demo/explanation dialog with the question's explanation headings, modally.
    ''' </summary>
    Private Sub llbl解説_Click(sender As Object, e As EventArgs) Handles llbl解説.LinkClicked, menu解説.Click
        Try
            If myListView.SelectedItems.Count = 0 Then Exit Sub
            Dim 問題 As 問題 = Dalrorio.問題c.FindBy問題ID(CInt(myListView.SelectedItems(0).Text))
            Dim 解説見出 As ArrayList = 問題.解説見出
            Dim フォーム As New frm_デモ解説("デモ解説", 解説見出)
            フォーム.ShowDialog()
        Catch ex As System.Exception
            ' Only a "class not registered" failure is matched, by its Japanese message text, and
            ' it opens FlashPlayer instead. Any other exception is shown with its message and stack trace.
            If ex.Message Like "*クラスが登録されていません*" Then
                Dim pWMP As New FlashPlayer
                pWMP.ShowDialog()
                Exit Sub
            End If
            ' Stack trace is appended after a blank line so the message reads first.
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the full question text in a message box titled with the question's 学習内容, or the
    ''' localized "select an item" message when nothing is selected.
    ''' </summary>
    Private Sub menu問題文_Click(sender As Object, e As EventArgs) Handles menu問題文.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161116132008731", "IxleTia.LocalizeResourceString"))
        Else
            Dim 問題 As 問題 = Dalrorio.問題c.FindBy問題ID(CInt(Me.myListView.SelectedItems(0).Text))
            If Not 問題 Is Nothing Then
                MsgBox(問題.問題文, MsgBoxStyle.OkOnly, 問題.学習内容)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The selection only acts as a guard here. The comment that is edited and saved belongs to
    ''' 現在の問題, not directly to the selected row.
    ''' </summary>
    Private Sub menuコメント_Click(sender As Object, e As EventArgs) Handles menuコメント.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161116132008731", "IxleTia.LocalizeResourceString"))
        Else
            Dim フォーム = New テキストDisplay
            フォーム.TopMost = True
            フォーム.Text = CommonCode.GetResourceString("r161117054635094", "IxleTia.LocalizeResourceString")
            フォーム.txtテキスト.Text = Dalrorio.問題c.現在の問題.コメント
            ' The comment is written back only on OK; cancelling leaves it unchanged.
            If フォーム.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dalrorio.問題c.現在の問題.コメント = フォーム.txtテキスト.Text
                'コメントの件数を表示させないと気がすまない。
                cmb学習モード_SelectedIndexChanged(Nothing, Nothing)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Entry point for starting study, shared by two buttons, a menu item and a double-click on the
    ''' list.
    ''' </summary>
    Private Sub btn学習開始_Click(sender As Object, e As EventArgs) Handles btn学習開始.Click, btnGO.Click, menu学習開始.Click, myListView.DoubleClick

        Try

            If Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.ダミー科目 Then
                MsgBox(CommonCode.GetResourceString("r161116132150080", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
                Exit Sub
            End If

            ' OrElse short-circuits, so the first application whose processes cannot all be ended
            ' stops the check; later applications are not tried, and study does not start.
            If Dalrorio.Office起動チェックを無効にする = False Then
                If CommonCode.すべてのプロセス終了("WINWORD", "Microsoft Word") = False OrElse _
                    CommonCode.すべてのプロセス終了("EXCEL", "Microsoft Excel") = False OrElse _
                    CommonCode.すべてのプロセス終了("POWERPNT", "Microsoft PowerPoint") = False OrElse _
                    CommonCode.すべてのプロセス終了("MSACCESS", "Microsoft Access") = False Then
                    Exit Sub
                End If
            End If

            ' Refuses to start while sub-data binding is still loading.
            If Dalrorio.サブデータバインド読み込み中 = True Then
                MsgBox(CommonCode.GetResourceString("r161116132240180", "IxleTia.LocalizeResourceString"), MsgBoxStyle.Information)
                Exit Sub
            End If

            ' Throws ArgumentException for unrecognized combo text; the Catch below turns that
            ' into a message box.
            Dim 学習モード As 学習モード区分 = Get学習モードFromコンボボックス()
            Dim msg As String = ""

            '問題が0件の場合は処理を中断
            Select Case 学習モード
                Case Is = 学習モード区分.標準モード : msg = CommonCode.GetResourceString("r161116132412428", "IxleTia.LocalizeResourceString")
                Case Is = 学習モード区分.クリアモード, 学習モード区分.アドベンチャーモード : msg = CommonCode.GetResourceString("r161116132500120", "IxleTia.LocalizeResourceString")
                Case Is = 学習モード区分.ふせんモード : msg = CommonCode.GetResourceString("r161116132600178", "IxleTia.LocalizeResourceString")
                Case Is = 学習モード区分.コメントモード : msg = CommonCode.GetResourceString("r161116132629977", "IxleTia.LocalizeResourceString")
                ' Exam and CAT modes set no message text.
                Case Is = 学習モード区分.試験モード, _
                    Is = 学習モード区分.CATモード
            End Select

            ' An empty question collection means the chosen mode has nothing to ask, so the
            ' mode-specific message is used as both text and caption.
            If Dalrorio.問題c.Count = 0 Then
                MsgBox(msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, msg)
                Exit Sub
            End If

            ' With checking disabled, study starts at the selected question ID, or at -1 when no
            ' row is selected. Otherwise the collection is rebuilt for checking and always starts
            ' at -1.
            If Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.無効 Then
                '判定検査無効モード
                If myListView.SelectedItems.Count = 0 Then
                    Dalrorio.学習.学習開始(-1)
                Else
                    Dalrorio.学習.学習開始(CInt(myListView.SelectedItems(0).Text))        '問題のTextが問題IDを表しています
                End If
            Else
                Dalrorio.問題c.判定検査用にReBuild()
                Dalrorio.学習.学習開始(-1)
            End If

            ' Setting DialogResult on a form shown with ShowDialog closes it, handing OK back to
            ' the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK


        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' Maps the combo box's displayed text back to a mode by comparing it with each localized
    ''' resource string, so the text must match exactly in the current language. Only five modes are
    ''' recognized, and anything else throws.
    ''' </summary>
    Public Function Get学習モードFromコンボボックス() As 学習モード区分

        Select Case Me.cmb学習モード.Text
            Case Is = CommonCode.GetResourceString("r161116125850575", "IxleTia.LocalizeResourceString")
                'デフォルトの状態を、一番最初に持ってくることにより、「0」を標準にできる。
                'Enum学習モード区分であれば、0をアドベンチャーにするほうが素直。
                Return 学習モード区分.標準モード

            Case Is = CommonCode.GetResourceString("r161116125915517", "IxleTia.LocalizeResourceString")
                Return 学習モード区分.クリアモード

            Case Is = CommonCode.GetResourceString("r161116125939206", "IxleTia.LocalizeResourceString")
                Return 学習モード区分.アドベンチャーモード

            Case Is = CommonCode.GetResourceString("r161116130014779", "IxleTia.LocalizeResourceString")
                Return 学習モード区分.ふせんモード

            Case Is = CommonCode.GetResourceString("r161116130036936", "IxleTia.LocalizeResourceString")
                Return 学習モード区分.コメントモード

            Case Else
                Throw New ArgumentException(CommonCode.GetResourceString("r161116132852171", "IxleTia.LocalizeResourceString"))

        End Select
    End Function

    ''' <summary>
    ''' Returns the localized description for a mode. Modes without a case, such as exam or CAT, get
    ''' an empty string.
    ''' </summary>
    Public Function Get学習モードメッセージ(ByVal 学習モード区分 As 学習モード区分) As String
        Select Case 学習モード区分
            Case Is = IxleTia.学習モード区分.標準モード
                Return CommonCode.GetResourceString("r161116133359311", "IxleTia.LocalizeResourceString")
            Case Is = IxleTia.学習モード区分.クリアモード
                Return CommonCode.GetResourceString("r161116134302475", "IxleTia.LocalizeResourceString")
            Case Is = IxleTia.学習モード区分.アドベンチャーモード
                Return CommonCode.GetResourceString("r161116134331315", "IxleTia.LocalizeResourceString")
            Case Is = IxleTia.学習モード区分.ふせんモード
                Return CommonCode.GetResourceString("r161116134359300", "IxleTia.LocalizeResourceString")
            Case Is = IxleTia.学習モード区分.コメントモード
                Return CommonCode.GetResourceString("r161116150331361", "IxleTia.LocalizeResourceString")
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Also called directly with Nothing arguments to refresh the mode label and list after a
    ''' comment changes.
    ''' </summary>
    Private Sub cmb学習モード_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim 学習モード = Get学習モードFromコンボボックス()
        lbl学習モード.Text = Get学習モードメッセージ(学習モード)
        リスト再描画(学習モード, Nothing)
        '科目が選択されているとき
        If Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.支払中科目 _
            OrElse Dalrorio.科目マスター.科目ステータス区分 = 科目ステータス区分.インストール済 Then
            ' The mode is persisted as its localized display text, not as the enum value, and only
            ' for paid or installed subjects.
            Dalrorio.科目.SubjectSettings.StudyMode = Me.cmb学習モード.Text
            Dalrorio.科目.SubjectSettings.更新()
        End If

    End Sub

    ''' <summary>
    ''' Shared by both finish buttons; Close is followed by an explicit Dispose.
    ''' </summary>
    Private Sub btn終了_Click(sender As Object, e As EventArgs) Handles btn終了.Click, btnFinish.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The Y offset is minus the menu's current Height, placing the menu's bottom edge at the top
    ''' of the button.
    ''' </summary>
    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        '本来はメニューを完成させてから開発を開始するのだが。
        Me.contextツール.Show(Me.btnツール, New Point(0, 0 - contextツール.Height))
        '2回やらないとうまくいかないんだよなぁ
        Me.contextツール.Show(Me.btnツール, New Point(0, 0 - contextツール.Height))

    End Sub

    ''' <summary>
    ''' Applies one proficiency level, chosen in a dialog, to every selected row at once, then
    ''' redraws the list in the current mode.
    ''' </summary>
    Private Sub menu習熟度を個別に変更_Click(sender As Object, e As EventArgs) Handles menu習熟度を個別に変更lv.Click, menu習熟度を個別に変更.Click
        If myListView.SelectedItems.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161116132008731", "IxleTia.LocalizeResourceString"))
        Else
            Dim フォーム = New 習熟度を個別に変更
            If フォーム.ShowDialog <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim pフォーカスボタン As String = ""
            ' Takes the Text of the first checked radio button in GroupBox1. If none is checked,
            ' the value stays empty and nothing is changed.
            For Each rbtn In フォーム.GroupBox1.Controls
                If CType(rbtn, Windows.Forms.RadioButton).Checked Then
                    pフォーカスボタン = CType(rbtn, Windows.Forms.RadioButton).Text
                    Exit For
                End If
            Next

            If pフォーカスボタン <> "" Then
                Dim pList = New List(Of Int32)
                ' Collects the IDs of all selected rows, not only the first, so a multi-selection
                ' is updated in one call.
                For Each pListItem As ListViewItem In Me.myListView.SelectedItems
                    pList.Add(CInt(pListItem.Text))
                Next
                Dalrorio.習熟度c.SetRange習熟度(pList.ToArray, pフォーカスボタン)
                リスト再描画(Get学習モードFromコンボボックス(), Nothing)
            End If

        End If

    End Sub

End Class
