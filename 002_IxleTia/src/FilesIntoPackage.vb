''' <summary>
''' パッケージに含まれれるファイルをまとめて管理するクラス
''' </summary>
Public Class FilesIntoPackage

    ''' <summary>
    ''' ファイル群
    ''' </summary>
    Public Property Files As FileIntoPackage()

    ''' <summary>
    ''' パッケージ内のディレクトリ指定
    ''' </summary>
    Public Property PackageDirectry As String

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        '初期化
        Files = New FileIntoPackage() {}
    End Sub

    ''' <summary>
    ''' ファイル追加
    ''' </summary>
    Public Sub Add(file As FileIntoPackage)
        配列の末尾に値を追加(Files, file)
    End Sub

    ''' <summary>
    ''' 指定したすべてのソースでSignする
    ''' </summary>
    Public Sub Sign()
        'プログラムパッケージ一括ビルドモードならば１度だけすればよい
        If セットアップBuilder.パッケージ一括ビルド Then
            ' In bulk build mode the first call sets the flag and signs. Later calls return at
            ' once, so files are signed only once per bulk run, and nothing here clears the
            ' flag.
            If セットアップBuilder.パッケージ一括ビルド_プログラム圧縮済 Then Exit Sub
            セットアップBuilder.パッケージ一括ビルド_プログラム圧縮済 = True
        End If

        'Signする
        For Each File As FileIntoPackage In Files
            ' Signing targets the source path, so Sign must run before CopyFromSourceToPackage
            ' for the package to receive signed files.
            If File.IsSign Then
                デジタル署名_old(File.SourceFile, 1, 2)
            End If
        Next

    End Sub

    ''' <summary>
    ''' ソースからパッケージ内にファイルをコピーする
    ''' </summary>
    ''' <param name="PackagePath">パッケージのパス</param>
    Public Sub CopyFromSourceToPackage(PackagePath As String)
        ' The destination is PackagePath\DirectryInPackage\name, e.g. "C:\pkg", "bin" and
        ' "a.dll" give "C:\pkg\bin\a.dll". An empty directory gives a doubled backslash.
        For Each File As FileIntoPackage In Files
            存在すればコピー(File.SourceFile, PackagePath & "\" & File.DirectryInPackage & "\" & File.SourceFilename)
        Next
    End Sub

End Class

''' <summary>
''' パッケージに含まれるファイル
''' </summary>
Public Class FileIntoPackage

    ''' <summary>
    ''' コピー元のファイル
    ''' </summary>
    Public Property SourceFile As String

    ''' <summary>
    ''' コピー元のファイル名
    ''' </summary>
    ReadOnly Property SourceFilename As String
        Get
            ' This takes the name part only, e.g. "C:\src\a.dll" gives "a.dll". FileInfo
            ' throws when SourceFile is Nothing or empty.
            Return New IO.FileInfo(Me.SourceFile).Name
        End Get
    End Property

    ''' <summary>
    ''' パッケージ内のディレクトリ指定
    ''' </summary>
    Public Property DirectryInPackage As String

    ''' <summary>
    ''' 電子署名を行うかどうか
    ''' </summary>
    Public Property IsSign As Boolean

End Class
