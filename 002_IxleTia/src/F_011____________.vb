''' <summary>
''' Menu form for university co-op staff that opens the CAT tools and the staff management screen.
''' On load, the staff management button is shown only to staff with the administrator right. Each
''' CAT tool button reads the log display mode and does nothing when it is 表示しない. Otherwise it
''' chooses the invoker level and organisation filters from the current staff member's category and
''' opens the tool as a modal dialog. The staff category and rights come from shared state on
''' Dalrorio.CATManager, so that staff member must be set before this form is used.
''' </summary>
Public Class ps大学生協メインメニュー
    Const AdminLoginID As String = "administrator"
    Const AdminPassword As String = "<ADMIN_PASSWORD>"

    Private Sub ps大学生協メインメニュー_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Dalrorio.DalrorioIcon

        '項目初期化
        Call DalrorioSettings.AllControls設定(Me, New Control() {}, False)

        '大学生協スタッフ管理ボタン表示非表示設定
        Me.btnスタッフ管理.Visible = Dalrorio.CATManager.大学生協スタッフ.管理者権限.Value
        ' The label uses the same 管理者権限 flag as the button, so staff without the right see
        ' neither.
        Me.lblスタッフ管理.Visible = Dalrorio.CATManager.大学生協スタッフ.管理者権限.Value
    End Sub

    Private Sub btnCAT可視化ツール_Click(sender As System.Object, e As System.EventArgs) Handles btnCAT可視化ツール.Click

        'ログ表示方法区分の初期化

        Dim ログ表示方法区分 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()

        'ログ表示方法区分(表示しない)だった場合終了する

        If ログ表示方法区分 = CATManager.ログ表示方法区分.表示しない Then Return

        Dim h As CAT可視化ツール

        ' The category sets the scope: 全国 passes empty federation and co-op filters, 事業連合 passes
        ' only its federation, and 会員生協 passes both. Any other value throws before a dialog is
        ' created.
        Select Case Dalrorio.CATManager.大学生協スタッフ.大学生協スタッフ区分 '大学生協スタッフ 
            Case "全国"
                h = New CAT可視化ツール(CATManager.Invoker区分.大学生協_全国, ログ表示方法区分, "50001", Nothing, New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, "", "")

            Case "事業連合"
                h = New CAT可視化ツール(CATManager.Invoker区分.大学生協_事業連合, ログ表示方法区分, "50001", Nothing, New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, Dalrorio.CATManager.大学生協スタッフ.事業連合, "")
            Case "会員生協"
                h = New CAT可視化ツール(CATManager.Invoker区分.大学生協_会員生協, ログ表示方法区分, "50001", Nothing, New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, Dalrorio.CATManager.大学生協スタッフ.事業連合, Dalrorio.CATManager.大学生協スタッフ.会員生協)
            Case Else
                Throw New Exception("この大学生協スタッフは不適切です")
        End Select

        Call h.ShowDialog()
    End Sub

    Private Sub btnCATサマリーツール_Click(sender As System.Object, e As System.EventArgs) Handles btnCATサマリーツール.Click

        'ログ表示方法区分の初期化

        Dim ログ表示方法区分 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()

        'ログ表示方法区分(表示しない)だった場合終了する

        If ログ表示方法区分 = CATManager.ログ表示方法区分.表示しない Then Return


        Dim h As CATサマリーツール

        Select Case Dalrorio.CATManager.大学生協スタッフ.大学生協スタッフ区分 '大学生協スタッフ
            Case "全国"
                h = New CATサマリーツール(CATManager.Invoker区分.大学生協_全国, ログ表示方法区分, "50001", New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, "")

            ' Member co-op staff use the federation-level invoker here, so the summary is scoped
            ' to their federation and the member co-op value is not passed.
            Case "事業連合", "会員生協"
                h = New CATサマリーツール(CATManager.Invoker区分.大学生協_事業連合, ログ表示方法区分, "50001", New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, Dalrorio.CATManager.大学生協スタッフ.事業連合)

            Case Else
                Throw New Exception("この大学生協スタッフは不適切です")
        End Select

        Call h.ShowDialog()

    End Sub

    Private Sub btnスタッフ管理_Click(sender As System.Object, e As System.EventArgs) Handles btnスタッフ管理.Click

        Dim psStaff As ps大学生協スタッフ管理

        psStaff = New ps大学生協スタッフ管理

        Call psStaff.ShowDialog()

    End Sub

    Private Sub btnCATログ分析ツール_Click(sender As Object, e As EventArgs) Handles btnCATログ分析ツール.Click
        'ログ表示方法区分の初期化

        Dim ログ表示方法区分 As CATManager.ログ表示方法区分 = CATManager.Getログ表示方法区分()

        'ログ表示方法区分(表示しない)だった場合終了する

        If ログ表示方法区分 = CATManager.ログ表示方法区分.表示しない Then Return

        Dim h As CATログ分析ツール

        ' This uses the same category-to-scope mapping as the visualisation tool, including the
        ' exception for an unknown category.
        Select Case Dalrorio.CATManager.大学生協スタッフ.大学生協スタッフ区分 '大学生協スタッフ 
            Case "全国"
                h = New CATログ分析ツール(CATManager.Invoker区分.大学生協_全国, ログ表示方法区分, "50001", Nothing, New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, "", "")

            Case "事業連合"
                h = New CATログ分析ツール(CATManager.Invoker区分.大学生協_事業連合, ログ表示方法区分, "50001", Nothing, New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, Dalrorio.CATManager.大学生協スタッフ.事業連合, "")
            Case "会員生協"
                h = New CATログ分析ツール(CATManager.Invoker区分.大学生協_会員生協, ログ表示方法区分, "50001", Nothing, New Dictionary(Of String, String) From {{"Lanvitro", "大学生協"}}, Dalrorio.CATManager.大学生協スタッフ.事業連合, Dalrorio.CATManager.大学生協スタッフ.会員生協)
            Case Else
                Throw New Exception("この大学生協スタッフは不適切です")
        End Select

        Call h.ShowDialog()

    End Sub

    Private Sub btn閉じる_Click(sender As System.Object, e As System.EventArgs) Handles btn閉じる.Click
        ' Setting DialogResult closes a modally shown form and returns Cancel to the caller.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


End Class
