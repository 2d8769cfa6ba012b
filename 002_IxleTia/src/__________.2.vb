''' <summary>
''' Test form for the proficiency bar. It builds a 400x10 bar when the form loads, copies the text
''' box and checkbox values into it on each click, then shows the rendered bitmap and its size.
''' </summary>
Public Class 習熟度バー描画テスト
    Dim m_習熟度バー As 習熟度バー
    Private Sub 習熟度バー描画テスト_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_習熟度バー = New 習熟度バー(New Size(400, 10))
        m_習熟度バー.キャンバスカラー = DalrorioSettings.BaseColor2
    End Sub

    Private Sub 設定()
        ' CInt throws if the text is not numeric.
        m_習熟度バー.クリア = CInt(txtクリア数.Text)
        m_習熟度バー.最大クリア = CInt(txt最大クリア数.Text)
        m_習熟度バー.配置降順 = ck配置降順.Checked
        m_習熟度バー.文字列 = txt文字列.Text
        m_習熟度バー.文字列配置降順 = ck文字列配置降順.Checked
        m_習熟度バー.文字列を付ける = ck文字列を付ける.Checked
        m_習熟度バー.文字列 = txt文字列.Text
    End Sub

    Private Sub btn習熟度バーWithキャンバス_Click(sender As Object, e As EventArgs) Handles btn習熟度バーWithキャンバス.Click
        設定()
        Dim b = m_習熟度バー.Get習熟度バーWithキャンバス(10, 10, 10)
        lblサイズ.Text = b.Size.ToString
        Dim old = pb習熟度バー.Image
        pb習熟度バー.Image = b
        ' The old bitmap is disposed only after it is replaced, so the picture box never shows a
        ' disposed image.
        If old IsNot Nothing Then old.Dispose()
    End Sub
End Class
