''' <summary>
''' アンインストール時にJalteLioから最初に呼ばれる。ValraDexがインストールしたもののうち、
''' JalteLioが削除しないもの（直リンク用のURLプロトコル、ResourceCorrect、CompletionExample）を削除する
''' </summary>
Public Class Uninstall
    Public Shared Sub Uninstall()
        ' With False, a missing key raises no error, so uninstalling twice does not fail.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\narerodirectlink", False)
        フォルダを根こそぎ削除(GetTargetPath(Path.ResourceCorrect_Target))
        フォルダを根こそぎ削除(GetTargetPath(Path.CompletionExample_Target))
    End Sub
End Class
