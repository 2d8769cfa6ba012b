' Grades a single slide with no click areas. 判定 passes only when the 宛先 text holds both expected
' addresses in order, and clicks get only the base handling.
Namespace Windows7
Public Class 複数の宛先を指定

    '初期設定を登録する
    'エリアの定義
    Protected Overrides Sub 初期設定()
        ' ### Simulation基準の分を入力。
        m_Simulation基準ID = "Windows7.複数の宛先を指定"
        m_ArgmentsPattern判定 = "宛先1 As String,宛先2 As String"
        m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        'Setup 項目の指定(identifelement)がある場合指定する。
        '初期スライドを設定（を表示）します。
        Me.ステージ.スライドc.SetCurrentスライド(0) 'ノーマル
    End Sub

    'Setup項目がある場合は下記を実装する。
    Public Overrides Sub Setup(Argments As String)
        '座標等一括変換は少なくとも実装する。
        App倍率変換(宛先.Location, 宛先.Size)
    End Sub
    '判定するためのincludファイルを実装する
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim Arg = GetArgments(Argments, m_ArgmentsPattern判定)
        ' The pattern is Arg(0), one separator, then Arg(1), with no spaces. With "a@x" and "b@x",
        ' the texts "a@x;b@x" and "a@x,b@x" pass, but "a@x; b@x" and "b@x;a@x" fail.
        If 宛先.Text Like Arg(0) & ";" & Arg(1) OrElse 宛先.Text Like Arg(0) & "," & Arg(1) Then Return ""
        Return "複数の宛先を指定"
    End Function
    '以下にスライドの切り替え等を実装する.
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
    End Sub
End Class
End Namespace
