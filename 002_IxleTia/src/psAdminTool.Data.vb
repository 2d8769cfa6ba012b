Imports System.Runtime.Serialization

''' <summary>
''' 保存した管理ツール: ps管理ツール の btn管理ツールを保存 が DataContract XML に書き、スタートメニューの
''' 「保存した管理ツールを開く」が読んで New ps管理ツール(data) に渡すデータ。
''' </summary>
<DataContract>
Public Class ps管理ツールデータ
    ''' <summary>
    ''' データバインド takes element 0 as the current course, so a saved file needs at least one ID.
    ''' </summary>
    <DataMember> Public Property CurrentCourseIDc_Multiple As Integer()
    ''' <summary>
    ''' Only the courses among CurrentCourseIDc_Multiple are saved.
    ''' </summary>
    <DataMember> Public Property コースc As psService.コース()
    <DataMember> Public Property コース利用者c As psService.利用者()
    <DataMember> Public Property 学習計画c As psService.学習計画()
    <DataMember> Public Property クリアc As psService.クリア()
    ''' <summary>
    ''' Keyed by 科目ID.
    ''' </summary>
    <DataMember> Public Property ポイントサマリー科目c As Dictionary(Of String, psService.ポイントサマリー())
End Class

''' <summary>グラフタブの表示設定。</summary>
Public Class psChartSettings
End Class

''' <summary>学習ログの一覧の一行。</summary>
Public Class 学習ログItem
End Class

Partial Public Class ps管理ツール

    ''' <summary>StartUp が結果の文字列で次の画面を決めます（"管理者が利用者としてログイン" / "管理ツールを再起動" / それ以外）。</summary>
    Public Shadows Function ShowDialog() As String
        ' The form's own DialogResult is ignored; the string set by 閉じる or FormClosing is
        ' returned.
        MyBase.ShowDialog()
        Return m_MyDialogResult
    End Function

    ''' <summary>
    ''' The result is set before Close so ShowDialog can return it. FormClosing may still cancel the
    ''' close and set "Cancel".
    ''' </summary>
    Private Sub 閉じる(結果 As String)
        m_MyDialogResult = 結果
        Me.Close()
    End Sub

    Private Sub btn利用者としてログイン_Click(sender As Object, e As EventArgs) Handles btn利用者としてログイン.Click
        閉じる("管理者が利用者としてログイン")
    End Sub

    Private Sub btn管理ツールを更新_Click(sender As Object, e As EventArgs) Handles btn管理ツールを更新.Click
        閉じる("管理ツールを再起動")
    End Sub

    ''' <summary>保存した管理ツールのデータを共有メンバーに入れます（InitializeComponent の前に呼ばれます）。</summary>
    Private Sub データバインド(data As ps管理ツールデータ)
        CurrentCourseIDc_Multiple = data.CurrentCourseIDc_Multiple
        ' The first of the saved courses becomes the current one.
        CurrentCourseID = data.CurrentCourseIDc_Multiple(0)
        ' Nothing arrays become empty ones, so the binders can enumerate them.
        psApp.コースc = If(data.コースc, {})
        コース利用者c = If(data.コース利用者c, {})
        学習計画c = If(data.学習計画c, {})
        クリアc = If(data.クリアc, {})
        ポイントサマリー科目c = If(data.ポイントサマリー科目c, New Dictionary(Of String, psService.ポイントサマリー()))
    End Sub

    Private Sub btn管理ツールを保存_Click(sender As Object, e As EventArgs) Handles btn管理ツールを保存.Click
        Using dlg As New SaveFileDialog With {.Filter = "XML(*.xml)|*.xml", .FileName = "管理ツール.xml"}
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' コースc keeps only the tool's courses, and stays Nothing when psApp.コースc is Nothing.
            CommonCode.DataContractシリアル化(New ps管理ツールデータ With {
                .CurrentCourseIDc_Multiple = CurrentCourseIDc_Multiple,
                .コースc = psApp.コースc?.Where(Function(x) CurrentCourseIDc_Multiple.Contains(x.コースID)).ToArray,
                .コース利用者c = コース利用者c, .学習計画c = 学習計画c, .クリアc = クリアc,
                .ポイントサマリー科目c = ポイントサマリー科目c}, dlg.FileName)
        End Using
    End Sub

End Class
