' The handlers of シリアルNO検索 (the staff serial search, opened by the start menu's menuシリアルNO検索): the serial and
' activation lists, their edit panels, the tool menu (delete, CSV, Excel, clipboard, 使用不可, 利用期限) and the emergency
' activation. Every change goes to the cloud service and the lists are searched again from it.
Imports Microsoft.Office.Interop
Imports IxleTia.DalrorioCloudService

Partial Public Class シリアルNO検索

    Private scr As New ServiceClientRun

    Private Sub シリアルNO検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        Formatter = New SerialNOFormatter
        m_Serials = {}
        m_Ninsyous = {}
        m_Customers = 再試行(Function() scr.RunFunc(Of 販売先())(AddressOf DalrorioCloud.Service.Get販売先All, "販売先を取得しています"))
        If m_Customers Is Nothing Then m_Customers = {}
        cmb販売先_バインド()
        cmb製品ID_バインド()
    End Sub

    Private Sub txtシリアルNO_TextChanged(sender As Object, e As EventArgs) Handles txtシリアルNO.TextChanged
        Formatter.Format(txtシリアルNO)
    End Sub

    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        Context表示(Contextツール, btnツール)
    End Sub

    ''' <summary>The search again with the conditions still entered, after a change was sent.</summary>
    Private Sub 再検索()
        ダウンロード()
        lvシリアル_バインド()
        lv認証.Items.Clear()
    End Sub

    Private Function 選択されたシリアル() As シリアル()
        Return lvシリアル.SelectedItems.Cast(Of ListViewItem).Select(Function(x) DirectCast(x.Tag, シリアル)).ToArray
    End Function

    Private Function 選択された認証() As 認証()
        Return lv認証.SelectedItems.Cast(Of ListViewItem).Select(Function(x) DirectCast(x.Tag, 認証)).ToArray
    End Function

    Private Shared Function 日付(ByVal d As Date?) As String
        Return If(d.HasValue, d.Value.ToString("yyyy/MM/dd"), "")
    End Function

    Private Shared Function 整数(ByVal s As String) As Integer?
        Return If(s = "", CType(Nothing, Integer?), CInt(s))
    End Function

    Private Sub lvシリアル_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvシリアル.SelectedIndexChanged
        If lvシリアル.SelectedItems.Count = 0 Then Exit Sub
        Dim s = DirectCast(lvシリアル.SelectedItems(0).Tag, シリアル)
        txtシリアル管理NOs.Text = s.管理NO
        txtシリアルNOs.Text = s.シリアルNO_表示用
        cmb製品ID.SelectedValue = s.製品ID.GetValueOrDefault(-1)
        txt製品.Text = s.製品名
        txt販売先.Text = s.販売先名
        txtライセンス数.Text = s.ライセンス数.ToString
        txt販売価格.Text = s.販売価格.ToString
        txt備考.Text = s.備考
        txtProductID.Text = s.ProductID
        ckクラウド.Checked = s.クラウド.GetValueOrDefault
        ck使用不可.Checked = s.使用不可.GetValueOrDefault
        ck利用期限有効.Checked = s.利用期限有効.GetValueOrDefault
        txt利用期限.Text = 日付(s.利用期限)

        lv認証.Items.Clear()
        For Each n In s.認証c
            Dim lvi As New ListViewItem(CStr(n.シリアル管理NO))
            ' A Nothing becomes "": Mono's AddRange would leave it out and move the later values.
            lvi.SubItems.AddRange({CStr(n.認証ID), 日付(n.認証日), n.認証方法, n.認証理由, n.PC名, n.IdentifyingNumber, n.Name, n.Vendor, n.Version,
                CStr(n.認証取消.GetValueOrDefault), CStr(n.ユーザーによる認証取消有効.GetValueOrDefault)}.Select(Function(x) If(x, "")).ToArray)
            lvi.Tag = n
            lv認証.Items.Add(lvi)
        Next
    End Sub

    Private Sub lv認証_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv認証.SelectedIndexChanged
        If lv認証.SelectedItems.Count = 0 Then Exit Sub
        Dim n = DirectCast(lv認証.SelectedItems(0).Tag, 認証)
        txtシリアル管理NOn.Text = CStr(n.シリアル管理NO)
        txt認証ID.Text = CStr(n.認証ID)
        txt認証日.Text = 日付(n.認証日)
        txt認証方法.Text = n.認証方法
        txt認証理由.Text = n.認証理由
        txtPC名.Text = n.PC名
        txtIdentifyingNumber.Text = n.IdentifyingNumber
        txtName.Text = n.Name
        txtVender.Text = n.Vendor
        txtVersion.Text = n.Version
        ck認証取消.Checked = n.認証取消.GetValueOrDefault
        ckユーザーによる認証取消有効.Checked = n.ユーザーによる認証取消有効.GetValueOrDefault
    End Sub

    Private Sub ck利用期限有効_CheckedChanged(sender As Object, e As EventArgs) Handles ck利用期限有効.CheckedChanged
        txt利用期限.Enabled = ck利用期限有効.Checked
    End Sub

    ''' <summary>The selected serial with the edit panel's values (the fields marked * stay as they are).</summary>
    Private Sub btnシリアル更新_Click(sender As Object, e As EventArgs) Handles btnシリアル更新.Click
        If lvシリアル.SelectedItems.Count = 0 Then Exit Sub
        Dim s = DirectCast(lvシリアル.SelectedItems(0).Tag, シリアル)
        ' Index 0 is the placeholder: no product chosen keeps the serial's own.
        If cmb製品ID.SelectedIndex > 0 Then s.製品ID = CInt(cmb製品ID.SelectedValue)
        s.ライセンス数 = 整数(txtライセンス数.Text)
        s.販売価格 = 整数(txt販売価格.Text)
        s.備考 = txt備考.Text
        s.ProductID = txtProductID.Text
        s.クラウド = ckクラウド.Checked
        s.使用不可 = ck使用不可.Checked
        s.利用期限有効 = ck利用期限有効.Checked
        s.利用期限 = If(txt利用期限.Text = "", CType(Nothing, Date?), CDate(txt利用期限.Text))
        再試行(Sub() scr.RunSub1(Of シリアル)(AddressOf DalrorioCloud.Service.Updateシリアル, s, "シリアルを更新しています"))
        再検索()
    End Sub

    Private Sub btn認証更新_Click(sender As Object, e As EventArgs) Handles btn認証更新.Click
        If lv認証.SelectedItems.Count = 0 Then Exit Sub
        Dim n = DirectCast(lv認証.SelectedItems(0).Tag, 認証)
        n.認証理由 = txt認証理由.Text
        n.PC名 = txtPC名.Text
        n.認証取消 = ck認証取消.Checked
        n.ユーザーによる認証取消有効 = ckユーザーによる認証取消有効.Checked
        再試行(Sub() scr.RunSub1(Of 認証)(AddressOf DalrorioCloud.Service.Update認証, n, "認証を更新しています"))
        再検索()
    End Sub

    ''' <summary>
    ''' 緊急ライセンス認証: an activation of the selected serial for the PC the user names, with the application code the
    ''' user's screen shows, registered on the cloud service.
    ''' </summary>
    Private Sub btnEmergencyOK_Click(sender As Object, e As EventArgs) Handles btnEmergencyOK.Click
        If lvシリアル.SelectedItems.Count = 0 Then Exit Sub
        Dim s = DirectCast(lvシリアル.SelectedItems(0).Tag, シリアル)
        Dim n As New 認証 With {.シリアル管理NO = s.シリアル管理NO, .PC名 = UCase(txtEmergencyPC名.Text), .認証日 = Now,
            .認証方法 = "緊急ライセンス認証", .認証理由 = "申請コード：" & txtEmergency申請コード.Text, .認証取消 = False, .ユーザーによる認証取消有効 = False}
        If 再試行(Function() scr.RunFunc1(Of 認証, 認証)(AddressOf DalrorioCloud.Service.Add認証, n, "緊急ライセンス認証を登録しています")) Is Nothing Then Exit Sub
        再検索()
    End Sub

    Private Sub menuシリアル削除_Click(sender As Object, e As EventArgs) Handles menuシリアル削除.Click
        Dim c = 選択されたシリアル()
        If c.Length = 0 OrElse MsgBox("選択したシリアルを削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        再試行(Sub() scr.RunSub1(Of シリアル())(AddressOf DalrorioCloud.Service.DeleteRangeシリアル, c, "シリアルを削除しています"))
        再検索()
    End Sub

    Private Sub menu認証削除_Click(sender As Object, e As EventArgs) Handles menu認証削除.Click
        Dim c = 選択された認証()
        If c.Length = 0 OrElse MsgBox("選択した認証を削除しますか？", MsgBoxStyle.OkCancel) <> MsgBoxResult.Ok Then Exit Sub
        再試行(Sub() scr.RunSub1(Of 認証())(AddressOf DalrorioCloud.Service.DeleteRange認証, c, "認証を削除しています"))
        再検索()
    End Sub

    ''' <summary>使用不可 or 利用期限有効 set on every selected serial, sent in one update.</summary>
    Private Sub 選択されたシリアルを更新(ByVal 変更 As Action(Of シリアル))
        Dim c = 選択されたシリアル()
        If c.Length = 0 Then Exit Sub
        For Each s In c
            変更(s)
        Next
        再試行(Sub() scr.RunSub1(Of シリアル())(AddressOf DalrorioCloud.Service.UpdateRangeシリアル, c, "シリアルを更新しています"))
        再検索()
    End Sub

    Private Sub menu使用不可_有効にする_Click(sender As Object, e As EventArgs) Handles menu使用不可_有効にする.Click
        選択されたシリアルを更新(Sub(s) s.使用不可 = True)
    End Sub

    Private Sub menu使用不可_無効にする_Click(sender As Object, e As EventArgs) Handles menu使用不可_無効にする.Click
        選択されたシリアルを更新(Sub(s) s.使用不可 = False)
    End Sub

    Private Sub menu利用期限_有効にする_Click(sender As Object, e As EventArgs) Handles menu利用期限_有効にする.Click
        選択されたシリアルを更新(Sub(s) s.利用期限有効 = True)
    End Sub

    Private Sub menu利用期限_無効にする_Click(sender As Object, e As EventArgs) Handles menu利用期限_無効にする.Click
        選択されたシリアルを更新(Sub(s) s.利用期限有効 = False)
    End Sub

    Private Sub menuシリアルNOをクリップボードにコピー_Click(sender As Object, e As EventArgs) Handles menuシリアルNOをクリップボードにコピー.Click
        Dim c = 選択されたシリアル()
        If c.Length = 0 Then Exit Sub
        クリップボードにコピー(String.Join(vbCrLf, c.Select(Function(x) x.シリアルNO_表示用)))
    End Sub

    Private Shared Sub CSV出力(ByVal lv As ListView, ByVal ファイル名 As String)
        Dim dest = CSV出力先を取得(ファイル名)
        If dest = "" Then Exit Sub
        ExportCSVFromListViewItems(lv, dest)
    End Sub

    Private Sub menuシリアルCSV出力_Click(sender As Object, e As EventArgs) Handles menuシリアルCSV出力.Click
        CSV出力(lvシリアル, "シリアル")
    End Sub

    Private Sub menu認証CSV出力_Click(sender As Object, e As EventArgs) Handles menu認証CSV出力.Click
        CSV出力(lv認証, "認証")
    End Sub

    ''' <summary>The list's columns and rows on the first sheet of a new Excel workbook, left open for the user.</summary>
    Private Shared Sub Excel出力(ByVal lv As ListView)
        Dim app As New Excel.Application
        app.Workbooks.Add()
        Dim ws As Excel.Worksheet = app.ActiveSheet
        For c = 0 To lv.Columns.Count - 1
            ws.Cells(1, c + 1) = lv.Columns(c).Text
        Next
        For r = 0 To lv.Items.Count - 1
            For c = 0 To lv.Items(r).SubItems.Count - 1
                ws.Cells(r + 2, c + 1) = lv.Items(r).SubItems(c).Text
            Next
        Next
        app.Visible = True
    End Sub

    Private Sub menuシリアルExcel出力_Click(sender As Object, e As EventArgs) Handles menuシリアルExcel出力.Click
        Excel出力(lvシリアル)
    End Sub

    Private Sub menu認証Excel出力_Click(sender As Object, e As EventArgs) Handles menu認証Excel出力.Click
        Excel出力(lv認証)
    End Sub

    ''' <summary>大量出力 (start menu): the serials of a range of management numbers, written as CSV.</summary>
    Friend Sub 大量出力(ByVal シリアル管理NOfrom As String, ByVal シリアル管理NOto As String)
        txtシリアル管理NOfrom.Text = シリアル管理NOfrom
        txtシリアル管理NOto.Text = シリアル管理NOto
        ダウンロード()
        lvシリアル_バインド()
        If m_Serials.Length = 0 Then Exit Sub
        CSV出力(lvシリアル, "シリアル")
    End Sub

End Class

''' <summary>
''' The callers' loop around ServiceClientRun, as the program has it: ServiceClientRunException asks for another attempt
''' (after a timeout or a lost connection: the first silently, later when the user chooses OK); any other exception goes on.
''' </summary>
Friend Module シリアルツール
    Friend Function 再試行(Of T)(ByVal 呼び出し As Func(Of T)) As T
        While True
            Try
                Return 呼び出し()
            Catch ex As ServiceClientRunException
            End Try
        End While
        Return Nothing
    End Function

    Friend Sub 再試行(ByVal 呼び出し As Action)
        再試行(Function()
                呼び出し()
                Return True
            End Function)
    End Sub
End Module
