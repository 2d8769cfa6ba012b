''' <summary>
''' 判定検査の失敗時にログを残すためのクラス
''' </summary>
Public Class JudgmentInspectionManager

    ''' <summary>
    ''' 実行結果
    ''' </summary>
    Dim result As String

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' Existing content is loaded so that each run adds to earlier results rather than
        ' replacing them; without a file the log starts empty.
        If IO.File.Exists(出力先) Then
            result = テキストファイルを読み込み_エンコードを指定する(出力先, "utf-8")
        Else
            result = ""
        End If
    End Sub

    ''' <summary>
    ''' 出力先
    ''' </summary>
    Public Shared ReadOnly Property 出力先 As String
        Get
            ' A fixed file on the current user's desktop, shared by every instance.
            Return Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\JudgmentInspection.txt"
        End Get
    End Property

    ''' <summary>
    ''' 検査の実行
    ''' </summary>
    ''' <param name="検査結果">検査したものの結果</param>
    Public Sub 検査実行(検査結果 As String)
        ' A blank line separates entries, and the first entry gets no leading separator; the whole
        ' accumulated text is rewritten on each call.
        If result <> "" Then
            result &= vbCrLf & vbCrLf
        End If
        result &= 検査結果

        テキストファイルに書き込み_エンコードを指定する(result, 出力先, "utf-8")
    End Sub

End Class
