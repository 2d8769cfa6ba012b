''' <summary>
''' Catalogue of every exercise type that can be created. Each entry is a type name relative to
''' the IxleTia namespace, written as namespace and class joined by a dot.
''' Simulation構造.Simulation基準Factory prepends "IxleTia." and resolves the result with
''' Type.GetType. The text must therefore match the class name exactly, including case and every
''' Japanese character, or the factory returns Nothing for it.
''' </summary>
Public Class Simulation基準リスト
    Inherits ArrayList

    ''' <summary>
    ''' Callers never see the order of these Add calls, because Simulation構造.Simulation基準リスト
    ''' sorts the list once after construction. Nothing here rejects duplicates, so adding the
    ''' same name twice leaves two entries. The last entry,
    ''' TouchTypingNamespace.TouchTypingForm, follows the same rule and resolves to
    ''' IxleTia.TouchTypingNamespace.TouchTypingForm.
    ''' </summary>
    Public Sub New()

        ' Everything before the dot names a namespace below IxleTia and the rest names the class,
        ' so this entry must match a class declared as IxleTia.WindowsVista.WindowsVistaの終了 in
        ' this assembly.
        Me.Add("WindowsVista.WindowsVistaの終了")
        ' The same class name appears again under Windows7 and Windows8. The entries differ only
        ' in the namespace part, so each creates a separate class, and editing one group leaves
        ' the others untouched.
        Me.Add("WindowsVista.クリックとダブルクリック")
        Me.Add("WindowsVista.ドラッグアンドドロップ")
        Me.Add("WindowsVista.ウィンドウのサイズ変更")
        Me.Add("WindowsVista.ウィンドウを閉じる")
        Me.Add("WindowsVista.ウィンドウの最大化と最小化")
        Me.Add("WindowsVista.フォルダを開く")
        Me.Add("WindowsVista.上のフォルダに戻る")
        Me.Add("WindowsVista.フォルダの作成")
        Me.Add("WindowsVista.フォルダ名の変更")
        Me.Add("WindowsVista.ファイルを開く")
        Me.Add("WindowsVista.ファイルの移動")
        Me.Add("WindowsVista.ファイルのコピー")
        Me.Add("WindowsVista.ファイルの削除")
        Me.Add("WindowsVista.ごみ箱から戻す")
        Me.Add("WindowsVista.ごみ箱を空にする")
        Me.Add("WindowsVista.プログラムのアンインストール")
        Me.Add("WindowsVista.ブラウザ起動")
        Me.Add("WindowsVista.リンク先へジャンプ")
        Me.Add("WindowsVista.ホームページの更新")
        Me.Add("WindowsVista.前のページへ戻る")
        Me.Add("WindowsVista.アドレスの指定")
        Me.Add("WindowsVista.キーワードの選択")
        Me.Add("WindowsVista.キーワードの入力")
        Me.Add("WindowsVista.キーワードの絞り込み")
        Me.Add("WindowsVista.タブの作成")
        Me.Add("WindowsVista.タブの切り替え")
        Me.Add("WindowsVista.クイックタブ")
        Me.Add("WindowsVista.お気に入りに登録")
        Me.Add("WindowsVista.お気に入りを開く")
        Me.Add("WindowsVista.お気に入りを削除")
        Me.Add("WindowsVista.ブラウザ終了")
        Me.Add("WindowsVista.スタートページの設定")
        Me.Add("WindowsVista.ホームページの印刷")
        Me.Add("WindowsVista.簡易検索ボックスの利用")
        Me.Add("WindowsVista.検索プロバイダーの追加")
        Me.Add("WindowsVista.既定の検索プロバイダー")
        ' Names mix ASCII and Japanese characters, and this Type.GetType overload compares them
        ' case-sensitively, so 'Windowsメール' and 'windowsメール' would name different types.
        Me.Add("WindowsVista.Windowsメールの起動")
        Me.Add("WindowsVista.Windowsメールの初期設定")
        Me.Add("WindowsVista.メールの送信")
        Me.Add("WindowsVista.メールの受信")
        Me.Add("WindowsVista.メールの返信")
        Me.Add("WindowsVista.メールの転送")
        Me.Add("WindowsVista.差出人をアドレス帳に追加")
        Me.Add("WindowsVista.新しい連絡先の登録")
        Me.Add("WindowsVista.連絡先の利用")
        Me.Add("WindowsVista.複数の宛先を指定")
        Me.Add("WindowsVista.連絡先で複数の宛先を指定")
        ' CCの利用 and BCCの利用 are two entries, so each needs its own class in the WindowsVista
        ' namespace.
        Me.Add("WindowsVista.CCの利用")
        Me.Add("WindowsVista.BCCの利用")
        Me.Add("WindowsVista.署名の登録")
        Me.Add("WindowsVista.署名の挿入")
        Me.Add("WindowsVista.メールの並べ替え")
        Me.Add("WindowsVista.メールの削除")
        Me.Add("WindowsVista.メールのごみ箱を空にする")
        Me.Add("WindowsVista.添付ファイルの送信")
        Me.Add("WindowsVista.WindowsUpdate自動更新")
        Me.Add("WindowsVista.WindowsUpdate手動実行")
        Me.Add("WindowsVista.メールの送信形式")
        ' Last WindowsVista entry. Adding an exercise means declaring the class and adding its
        ' full name here. A class that exists but is not listed still resolves through the
        ' factory, because the factory never checks this list; it is only absent from the list.
        Me.Add("WindowsVista.メールのプレビューウィンドウの非表示")

        'Windows7
        Me.Add("Windows7.Windows7の終了")
        ' Each group lists its own end exercise, as Windows7の終了 here, Windows8の終了 and Windows10の終了
        ' later; each is a separate class in its own namespace.
        Me.Add("Windows7.クリックとダブルクリック")
        Me.Add("Windows7.ドラッグアンドドロップ")
        Me.Add("Windows7.ウィンドウのサイズ変更")
        Me.Add("Windows7.ウィンドウを閉じる")
        Me.Add("Windows7.ウィンドウの最大化と最小化")
        ' Trailing markers such as 'W7 are comments only. The stored string ends at the closing
        ' quote, so the markers never reach the factory.
        Me.Add("Windows7.ウィンドウの最小化") 'W7
        Me.Add("Windows7.ウィンドウを元に戻す") 'W7
        Me.Add("Windows7.Aeroシェイク") 'W7
        Me.Add("Windows7.スナップ") 'W7
        Me.Add("Windows7.Aeroプレビュー") 'W7
        Me.Add("Windows7.アクセラレータ") 'W7
        Me.Add("Windows7.WindowsLiveメールのインストール") 'W7
        Me.Add("Windows7.フォルダを開く")
        Me.Add("Windows7.上のフォルダに戻る")
        Me.Add("Windows7.フォルダの作成")
        Me.Add("Windows7.フォルダ名の変更")
        Me.Add("Windows7.ファイルを開く")
        Me.Add("Windows7.ファイルの移動")
        Me.Add("Windows7.ファイルのコピー")
        Me.Add("Windows7.ファイルの削除")
        Me.Add("Windows7.ごみ箱から戻す")
        Me.Add("Windows7.ごみ箱を空にする")
        Me.Add("Windows7.プログラムのアンインストール")
        Me.Add("Windows7.ブラウザ起動")
        Me.Add("Windows7.リンク先へジャンプ")
        Me.Add("Windows7.ホームページの更新")
        Me.Add("Windows7.前のページへ戻る")
        Me.Add("Windows7.アドレスの指定")
        Me.Add("Windows7.キーワードの選択")
        Me.Add("Windows7.キーワードの入力")
        Me.Add("Windows7.キーワードの絞り込み")
        Me.Add("Windows7.タブの作成")
        Me.Add("Windows7.タブの切り替え")
        Me.Add("Windows7.クイックタブ")
        Me.Add("Windows7.お気に入りに登録")
        Me.Add("Windows7.お気に入りを開く")
        Me.Add("Windows7.お気に入りを削除")
        Me.Add("Windows7.ブラウザ終了")
        Me.Add("Windows7.スタートページの設定")
        Me.Add("Windows7.ホームページの印刷")
        Me.Add("Windows7.キーワード検索") 'W7
        Me.Add("Windows7.検索プロバイダーの追加") 'W7
        Me.Add("Windows7.既定の検索プロバイダー") 'W7
        ' These mail entries use WindowsLiveメール in the class name where the WindowsVista group
        ' uses Windowsメール. Each string must follow the class actually declared in its namespace.
        Me.Add("Windows7.WindowsLiveメールの起動")
        Me.Add("Windows7.WindowsLiveメールの初期設定")
        Me.Add("Windows7.メールの送信")
        Me.Add("Windows7.メールの受信")
        Me.Add("Windows7.メールの返信")
        Me.Add("Windows7.メールの転送")
        Me.Add("Windows7.差出人をアドレス帳に追加")
        Me.Add("Windows7.新しい連絡先の登録")
        Me.Add("Windows7.連絡先の利用")
        Me.Add("Windows7.複数の宛先を指定")
        Me.Add("Windows7.連絡先で複数の宛先を指定")
        Me.Add("Windows7.CCの利用")
        Me.Add("Windows7.BCCの利用")
        Me.Add("Windows7.署名の登録")
        Me.Add("Windows7.署名の挿入")
        Me.Add("Windows7.メールの並べ替え")
        Me.Add("Windows7.メールの削除")
        Me.Add("Windows7.メールのごみ箱を空にする")
        Me.Add("Windows7.添付ファイルの送信")
        Me.Add("Windows7.WindowsUpdate自動更新")
        Me.Add("Windows7.WindowsUpdate手動実行")
        Me.Add("Windows7.メールの送信形式")
        Me.Add("Windows7.メールのプレビューウィンドウの非表示")
        ' Windows7 adds CCとBCCの表示, which the WindowsVista group lacks. Adding an entry to one
        ' group does not add it to any other.
        Me.Add("Windows7.CCとBCCの表示") 'W7

        'Windows8' 
        Me.Add("Windows8.Windows8の終了")
        Me.Add("Windows8.Aeroプレビュー") 'W8
        Me.Add("Windows8.アプリの検索") 'W8
        ' アプリの検索 and アプリの検索2 are separate classes. The shorter name is a prefix of the longer, so
        ' after sorting it comes first.
        Me.Add("Windows8.アプリの検索2") 'W8
        Me.Add("Windows8.ごみ箱から戻す") 'W8
        Me.Add("Windows8.ごみ箱を空にする") 'W8
        Me.Add("Windows8.プログラムのアンインストール") 'W8
        Me.Add("Windows8.ブラウザ起動") 'W8
        Me.Add("Windows8.ホームページの更新") 'W8
        Me.Add("Windows8.キーワード検索") 'W8
        Me.Add("Windows8.検索プロバイダーの追加") 'W8
        Me.Add("Windows8.検索プロバイダーを指定して検索") 'W8
        Me.Add("Windows8.既定の検索プロバイダー") 'W8
        Me.Add("Windows8.アクセラレータ") 'W8
        Me.Add("Windows8.スタートページの設定") 'W8
        Me.Add("Windows8.お気に入りを削除") 'W8
        Me.Add("Windows8.ホームページの印刷") 'W8
        Me.Add("Windows8.WindowsLiveメールのインストール") 'W8
        Me.Add("Windows8.アプリの起動") 'W8
        Me.Add("Windows8.アプリの起動2")
        ' The underscore is part of the class name, which a VB identifier allows, so the string
        ' has to keep it.
        Me.Add("Windows8.アプリの検索_アプリ一覧")
        Me.Add("Windows8.アプリの起動_アプリ一覧")
        Me.Add("Windows8.アプリの起動_アプリ一覧2") 'W8
        Me.Add("Windows8.デスクトップの表示")
        Me.Add("Windows8.スタート画面の表示")
        Me.Add("Windows8.スタート画面の表示2") 'W8
        Me.Add("Windows8.WindowsLiveメールの初期設定")
        Me.Add("Windows8.メールの送信")
        Me.Add("Windows8.メールの返信")
        Me.Add("Windows8.メールの転送")
        Me.Add("Windows8.新しい連絡先の登録")
        Me.Add("Windows8.複数の宛先を指定")
        Me.Add("Windows8.CCの利用")
        Me.Add("Windows8.署名の登録")
        Me.Add("Windows8.署名の挿入")
        Me.Add("Windows8.添付ファイルの送信")
        Me.Add("Windows8.Aeroシェイク")
        Me.Add("Windows8.CCとBCCの表示")
        Me.Add("Windows8.アドレスの指定")
        Me.Add("Windows8.ウィンドウのサイズ変更")
        Me.Add("Windows8.ウィンドウの最小化")
        Me.Add("Windows8.ウィンドウを元に戻す")
        Me.Add("Windows8.ウィンドウを閉じる")
        Me.Add("Windows8.お気に入りに登録")
        Me.Add("Windows8.お気に入りを開く")
        Me.Add("Windows8.クリックとダブルクリック")
        Me.Add("Windows8.スナップ")
        Me.Add("Windows8.タブの作成")
        Me.Add("Windows8.タブの切り替え")
        Me.Add("Windows8.ドラッグアンドドロップ")
        Me.Add("Windows8.ファイルのコピー")
        Me.Add("Windows8.ファイルの移動")
        Me.Add("Windows8.ファイルの削除")
        Me.Add("Windows8.フォルダの作成")
        Me.Add("Windows8.フォルダ名の変更")
        Me.Add("Windows8.ブラウザ終了")
        Me.Add("Windows8.メールの受信")
        Me.Add("Windows8.リンク先へジャンプ")
        Me.Add("Windows8.差出人をアドレス帳に追加")
        Me.Add("Windows8.前のページへ戻る")
        Me.Add("Windows8.連絡先で複数の宛先を指定")
        Me.Add("Windows8.連絡先の利用")
        Me.Add("Windows8.Microsoftアカウントへの切り替え") 'W8
        Me.Add("Windows8.タスクバーにピン留め") 'W8

        ' Windows81 is its own namespace with six entries. Its class names overlap Windows8 ones,
        ' but each must exist under IxleTia.Windows81.
        Me.Add("Windows81.デスクトップの表示")
        Me.Add("Windows81.スタート画面の表示")
        Me.Add("Windows81.アプリの起動_アプリ一覧")
        Me.Add("Windows81.アプリの検索")
        Me.Add("Windows81.アプリのアンインストール") 'W8.1
        Me.Add("Windows81.Windows8の終了")

        '新OS
        Me.Add("Windows10.アプリの起動")
        Me.Add("Windows10.すべてのアプリ") 'WinsR01
        Me.Add("Windows10.すべてのアプリ2") 'WinsR01
        Me.Add("Windows10.アプリの検索") 'WinsR01
        Me.Add("Windows10.タイルのサイズ変更") 'WinsR02
        Me.Add("Windows10.タスクバーにピン留め") 'WinsR03
        Me.Add("Windows10.タスクバーにピン留め2") 'WinsR04
        Me.Add("Windows10.タイルの削除") 'WinsR04
        Me.Add("Windows10.スタート画面にピン留め") 'WinsR04
        Me.Add("Windows10.スタート画面にピン留め2") 'WinsR04
        ' グループ名を付ける and グループ名を付ける2 each need a class. The numeric suffix is just part of the name,
        ' and this list sets up no link between the pair.
        Me.Add("Windows10.グループ名を付ける") 'WinsR17
        Me.Add("Windows10.グループ名を付ける2") 'WinsR17
        Me.Add("Windows10.ごみ箱から戻す") 'WinsR04
        Me.Add("Windows10.ごみ箱を空にする") 'WinsR04
        Me.Add("Windows10.Windows10の終了") 'WinsR17
        'Windows10
        Me.Add("Windows10.タスクビュー") 'WinsR05
        Me.Add("Windows10.マルチデスクトップ1") 'WinsR06
        Me.Add("Windows10.マルチデスクトップ2") 'WinsR06
        'Edge
        Me.Add("Windows10.キーワードで検索") 'WinsR06
        Me.Add("Windows10.URLでページを開く") 'WinsR07
        Me.Add("Windows10.新しいタブを追加") 'WinsR08
        Me.Add("Windows10.お気に入りに追加") 'WinsR09
        Me.Add("Windows10.お気に入りを開く") 'WinsR10
        Me.Add("Windows10.リーディングリストに追加") 'WinsR11
        Me.Add("Windows10.リーディングリストを開く") 'WinsR12
        Me.Add("Windows10.リーディングリストを削除") 'WinsR13
        Me.Add("Windows10.読み取りビュー") 'WinsR14
        Me.Add("Windows10.Webノート") 'WinsR15
        Me.Add("Windows10.Webページを印刷") 'WinsR16
        Me.Add("Windows10.閲覧データのクリア") 'WinsR18
        Me.Add("Windows10.ハブを開く") 'WinsR19


        ' Names such as すべてのアプリ repeat Windows10 ones but resolve under IxleTia.Windows11.
        Me.Add("Windows11.すべてのアプリ") 'WinsR01
        Me.Add("Windows11.アプリの検索") 'WinsR01
        Me.Add("Windows11.スタートにピン留め") 'WinsR02
        Me.Add("Windows11.タスクバーにピン留め") 'WinsR02
        'Windows11
        Me.Add("Windows11.タスクビュー") 'WinsR05
        Me.Add("Windows11.マルチデスクトップ1") 'WinsR06
        Me.Add("Windows11.マルチデスクトップ2") 'WinsR06
        Me.Add("Windows11.Windows11の終了") 'WinsR17
        Me.Add("Windows11.ごみ箱から戻す") 'WinsR02
        Me.Add("Windows11.ごみ箱を空にする") 'WinsR02

        'Edge
        Me.Add("Windows11.アプリの起動") 'WinsR06
        Me.Add("Windows11.キーワードで検索") 'WinsR06
        Me.Add("Windows11.URLでページを開く") 'WinsR07
        Me.Add("Windows11.新しいタブを追加") 'WinsR08
        Me.Add("Windows11.お気に入りバーの表示") 'WinsR08
        Me.Add("Windows11.お気に入りバーに追加") 'WinsR09
        Me.Add("Windows11.お気に入りに追加") 'WinsR09
        Me.Add("Windows11.お気に入りを開く") 'WinsR10
        Me.Add("Windows11.コレクションの開始") 'WinsR11
        Me.Add("Windows11.コレクションを開く") 'WinsR12
        Me.Add("Windows11.コレクションの送信") 'WinsR13
        Me.Add("Windows11.Webページをタスクバーにピン留め") 'WinsR14
        Me.Add("Windows11.垂直タブバーの表示") 'WinsR15
        Me.Add("Windows11.WebページのQRコードの作成") 'WinsR16
        Me.Add("Windows11.閲覧データのクリア") 'WinsR18
        Me.Add("Windows11.スタートページの設定") 'WinsN02
        Me.Add("Windows11.Aeroプレビュー") 'WinsN04
        Me.Add("Windows11.ショートカットの作成") 'WinsN04
        ' Last Windows11 entry. The next block switches to namespaces named by application and
        ' release, such as Word2003.
        Me.Add("Windows11.単語の登録") 'WinsN05

        'Office2003
        'Word 2003
        Me.Add("Word2003.Word起動")
        Me.Add("Word2003.Word終了")
        Me.Add("Word2003.印刷")
        'Word2007
        Me.Add("Word2007.Word起動")
        Me.Add("Word2007.Word終了")
        Me.Add("Word2007.クイック印刷")
        Me.Add("Word2007.印刷")
        'Word2010
        Me.Add("Word2010.印刷")
        'Word2013
        Me.Add("Word2013.Word起動")
        Me.Add("Word2013.印刷")
        Me.Add("Word2013.オンライン画像")
        ' ASCII and Japanese run together here with no separator, and the entry must reproduce the
        ' class name character for character.
        Me.Add("Word2013.SkyDriveに保存")
        Me.Add("Word2013.SkyDriveを開く")
        ' Word起動2 is a second class beside Word起動. Both stay listed, and both are created through
        ' the same factory path.
        Me.Add("Word2013.Word起動2")
        'Word2016
        Me.Add("Word2016.印刷")
        Me.Add("Word2016.OneDriveに保存")
        Me.Add("Word2016.OneDriveを開く")

        'Excel 2003
        Me.Add("Excel2003.Excel起動")
        Me.Add("Excel2003.Excel終了")
        Me.Add("Excel2003.印刷")
        'Excel2007
        Me.Add("Excel2007.Excel起動")
        Me.Add("Excel2007.Excel終了")
        Me.Add("Excel2007.印刷プレビュー")
        Me.Add("Excel2007.印刷")
        'Excel 2010
        Me.Add("Excel2010.印刷")
        'Excel2013
        Me.Add("Excel2013.Excel起動")
        Me.Add("Excel2013.印刷")
        Me.Add("Excel2013.オンライン画像")
        Me.Add("Excel2013.SkyDriveに保存")
        Me.Add("Excel2013.SkyDriveを開く")
        Me.Add("Excel2013.オンラインテンプレート")
        Me.Add("Excel2013.Excel起動2")
        'Excel2016
        Me.Add("Excel2016.印刷")
        Me.Add("Excel2016.OneDriveに保存")
        Me.Add("Excel2016.OneDriveを開く")
        Me.Add("Excel2016.オンラインテンプレート")

        'PowerPoint 2003
        Me.Add("PowerPoint2003.PowerPoint起動")
        Me.Add("PowerPoint2003.PowerPoint終了")
        Me.Add("PowerPoint2003.印刷")
        Me.Add("PowerPoint2003.OfficeOnlineテンプレート")
        'PowerPoint2007
        Me.Add("PowerPoint2007.OfficeOnlineテンプレート")
        Me.Add("PowerPoint2007.印刷")
        Me.Add("PowerPoint2007.PowerPoint起動")
        Me.Add("PowerPoint2007.PowerPoint終了")

        'PowerPoint 2010
        Me.Add("PowerPoint2010.印刷")
        ' Officecomテンプレート differs from the OfficeOnlineテンプレート entries above. A name typed to match
        ' another release's class would make the factory return Nothing for this one.
        Me.Add("PowerPoint2010.Officecomテンプレート")
        'PowerPoint2013
        Me.Add("PowerPoint2013.PowerPoint起動")
        Me.Add("PowerPoint2013.印刷")
        Me.Add("PowerPoint2013.オンラインテンプレート")
        Me.Add("PowerPoint2013.オンライン画像")
        Me.Add("PowerPoint2013.SkyDriveに保存")
        Me.Add("PowerPoint2013.SkyDriveを開く")
        Me.Add("PowerPoint2013.PowerPoint起動2")
        'PowerPoint2016
        Me.Add("PowerPoint2016.印刷")
        Me.Add("PowerPoint2016.OneDriveに保存")
        Me.Add("PowerPoint2016.OneDriveを開く")
        Me.Add("PowerPoint2016.オンラインテンプレート")

        'Access2003
        Me.Add("Access2003.Access起動")
        Me.Add("Access2003.Access終了")
        'Access2007
        Me.Add("Access2007.Access起動")
        Me.Add("Access2007.Access終了")

        '特殊（キーボード関連）
        Me.Add("TouchTypingNamespace.TouchTypingForm")


    End Sub


End Class
