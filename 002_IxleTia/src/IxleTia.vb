#Region "Enum"

#Region "共通"

''' <summary>
''' スクール区分
''' </summary>
Public Enum スクール区分

    ''' <summary>ナレロー大学生版</summary>
    University
    ''' <summary>大学生協版</summary>
    Univcoop
    ''' <summary>大学生協版 (the school ID "Lanvitro")</summary>
    Lanvitro = Univcoop
    ''' <summary>法人版</summary>
    Corporation
    ''' <summary>高校生版</summary>
    Highschool
    ''' <summary>不明</summary>
    Unknown

End Enum

''' <summary>
''' 科目タイプ
''' </summary>
Public Enum 科目モード
    ''' <summary>科目のすべて</summary>
    すべて
    ''' <summary>学習モードが使用できる科目</summary>
    学習
    ''' <summary>試験モードが使用できる科目</summary>
    試験
End Enum

''' <summary>
''' WCF用のＩＰアドレスが ドメインか固定ＩＰか localhost か
''' </summary>
Public Enum WCF接続区分
    ''' <summary>http://XXX/</summary>
    http
    ''' <summary>https://XXX/</summary>
    https
    ''' <summary>http://localhost/</summary>
    local
    ''' <summary>http://XXX:8080/</summary>
    http_not_customdomain
End Enum

''' <summary>
''' Webページを開くブラウザ区分
''' </summary>
Public Enum Webページを開くブラウザ区分
    ''' <summary>既定のブラウザ</summary>
    既定のブラウザ
    ''' <summary>MicrosoftEdge</summary>
    MicrosoftEdge
    ''' <summary>IExplore</summary>
    IExplore
    ''' <summary>MicrosoftEdge ダイレクト問題表示</summary>
    MicrosoftEdge_ダイレクト問題表示
End Enum

''' <summary>
''' 開発環境と本番環境
''' </summary>
Public Enum ps環境区分

    ''' <summary>本番環境</summary>
    Production
    ''' <summary>開発テスト環境(Stagingクラスのこと)</summary>
    Staging

End Enum

''' <summary>
''' ナレローのどの運用ツールか
''' </summary>
Public Enum StaffLoginType
    ''' <summary>
    ''' NotLogin is 0, the value of an unassigned field, so a fresh value means no one is logged
    ''' in.
    ''' </summary>
    NotLogin
    Staff
    Administrator
End Enum

''' <summary>
''' データ種別
''' </summary>
Public Enum psDataType
    ''' <summary>
    ''' Values run in declared order from LearningRecord = 0 to TestResult = 6.
    ''' </summary>
    LearningRecord
    SubjectSettings
    MasterLevel
    Flag
    Comment
    LearningResult
    TestResult
End Enum

''' <summary>
''' Has the (sender, e) shape of .NET event handlers, so it can serve as the type of an Event
''' raised with RaiseEvent.
''' </summary>
Public Delegate Sub psMasterLevelDownloaderEventHandler(sender As Object, e As psMasterLevelDownloaderEventArgs)

''' <summary>
''' アプリケーション区分
''' </summary>
Public Enum アプリケーション区分
    ''' <summary>シミュレーション</summary>
    シミュレーション = -1
    ''' <summary>Word</summary>
    Word
    ''' <summary>Excel</summary>
    Excel
    ''' <summary>PowerPoint</summary>
    PowerPoint
    ''' <summary>Access</summary>
    Access
End Enum

''' <summary>
''' WIndowsのバージョン
''' </summary>
Public Enum WindowsVersion
    ''' <summary>その他</summary>
    Unknown = -1
    ''' <summary>WindowsXP</summary>
    WindowsXP
    ''' <summary>WindowsVista</summary>
    WindowsVista
    ''' <summary>Windows7</summary>
    Windows7
    ''' <summary>Windows8</summary>
    Windows8
    ''' <summary>Windows8.1</summary>
    Windows81
    ''' <summary>Windows10</summary>
    Windows10
    ''' <summary>未登録の最新値</summary>
    UnknownLatestVersion = 999
End Enum

''' <summary>
''' カルチャ区分
''' </summary>
Public Enum カルチャ区分
    ''' <summary>既定値</summary>
    既定値
    ''' <summary>中国語 繁体字 台湾</summary>
    中国語_繁体字_台湾
End Enum

#End Region

#Region "Windows・レジストリ"

''' <summary>
''' ルートキー区分
''' </summary>
Public Enum レジストリ種別
    ''' <summary>LocalMachine</summary>
    LocalMachine
    ''' <summary>CurrentUser</summary>
    CurrentUser
End Enum

''' <summary>
''' サブキー区分
''' </summary>
Public Enum サブキー区分
    ''' <summary>
    ''' Each name starts with the root key it belongs to, using the same names as the members of
    ''' レジストリ種別.
    ''' </summary>
    CurrentUser_Staff
    CurrentUser_Dalrorio
    CurrentUser_Dalrorio_Remain
    LocalMachine_Dalrorio
End Enum

''' <summary>
''' サブキー区分（Cloud）
''' </summary>
Public Enum サブキー区分Cloud
    ''' <summary>
    ''' Unlike サブキー区分, these names carry no root-key prefix.
    ''' </summary>
    Staff
    Dalrorio
End Enum

''' <summary>
''' 動作環境適合区分
''' </summary>
Public Enum 動作環境適合区分
    ''' <summary>適合</summary>
    適合
    ''' <summary>Officeがインストールされていない</summary>
    Office未インストール
    ''' <summary>Officeのバージョンが未適合</summary>
    OfficeVersion不適合
    ''' <summary>Windowsのバージョンが未適合</summary>
    WindowsVersion不適合
End Enum

#End Region

#Region "問題・解説"

''' <summary>
''' 問題と解説
''' </summary>
Public Enum 問題の設定区分
    ''' <summary>最初の問題の設定</summary>
    最初の問題の設定
    ''' <summary>更新した問題の設定</summary>
    更新した問題の設定
    ''' <summary>リセットした問題の設定</summary>
    リセットした問題の設定
    ''' <summary>正解の問題の設定</summary>
    正解の問題の設定
End Enum

''' <summary>
''' Members take 0 to 4 in declared order, and 未提出 is the unset default. Reordering them changes
''' what a stored number means.
''' </summary>
Public Enum 共有問題ステータス区分
    ''' <summary>未提出</summary>
    未提出
    ''' <summary>提出済</summary>
    提出済
    ''' <summary>同期済</summary>
    同期済
    ''' <summary>公開</summary>
    公開
    ''' <summary>個人用に戻された</summary>
    非公開
End Enum

''' <summary>
''' 共有解説のタブ
''' </summary>
Public Enum 共有解説タブ区分
    ''' <summary>はじめに</summary>
    はじめに
    ''' <summary>解答</summary>
    解答
    ''' <summary>ポイント</summary>
    ﾎﾟｲﾝﾄ
    ''' <summary>参考</summary>
    参考
    ''' <summary>使用例</summary>
    使用例
End Enum

#End Region

#Region "学習モード"

''' <summary>
''' 学習モード区分
''' </summary>
Public Enum 学習モード区分
    ''' <summary>標準モード</summary>
    標準モード
    ''' <summary>アドベンチャーモード</summary>
    アドベンチャーモード
    ''' <summary>ふせんモード</summary>
    ふせんモード
    ''' <summary>コメントモード</summary>
    コメントモード
    ''' <summary>試験モード</summary>
    試験モード
    ''' <summary>復習モード</summary>
    復習モード
    ''' <summary>クリアモード</summary>
    クリアモード
    ''' <summary>CATモード</summary>
    CATモード
End Enum

#End Region

#Region "画面"

''' <summary>
''' 画面遷移区分
''' </summary>
Public Enum 画面遷移区分
    ''' <summary>ログイン</summary>
    ログイン
    ''' <summary>スタッフログイン</summary>
    スタッフログイン
    ''' <summary>利用者自動登録ログイン</summary>
    利用者自動登録ログイン
    ''' <summary>ナレロー起動</summary>
    ナレロー起動
    ''' <summary>ナレロー終了</summary>
    ナレロー終了
    ''' <summary>管理ツール</summary>
    管理ツール
    ''' <summary>ナレロー管理者が直接、ナレロー利用者ログインへ</summary>
    管理者が利用者としてログイン
    ''' <summary>運用ツール</summary>
    運用ツール

    スタートメニュー
    メインメニュー
    メインメニュー_問題より
    問題
    試験開始
    試験開始_スタートアップスキルチェック
    ''' <summary>コース選択</summary>
    コース選択
    シンプルログインツール
    試験継続
End Enum

#End Region

#Region "目標"

''' <summary>
''' 目標正答確率　区分
''' </summary>
Public Enum 目標正答確率区分
    ''' <summary>環境設定</summary>
    環境設定
    ''' <summary>コース</summary>
    コース
    ''' <summary>利用者_プレミアムシステム有効</summary>
    利用者_プレミアムシステム有効
    ''' <summary>利用者_プレミアムシステム無効</summary>
    利用者_プレミアムシステム無効
End Enum

#End Region

#Region "目的・目標"

''' <summary>
''' 不明 is 4, not the default, so an unset value reads as 達成期日前.
''' </summary>
Public Enum 目標達成ステータス区分
    ''' <summary>達成期日前</summary>
    達成期日前
    ''' <summary>達成期日後</summary>
    達成期日後
    ''' <summary>未達成期日前</summary>
    未達成期日前
    ''' <summary>未達成期日後</summary>
    未達成期日後
    ''' <summary>不明</summary>
    不明
End Enum

#End Region

#Region "研究開発"

Public Enum 研究開発区分
    ''' <summary>学習問題ログ</summary>
    学習問題ログ
    ''' <summary>ログインログ</summary>
    ログインログ
    ''' <summary>ライセンス認証</summary>
    ライセンス認証
End Enum

#End Region

#Region "科目・科目カテゴリ"

''' <summary>
''' 科目サーバーで使われている科目カテゴリ区分
''' (検索するときのＩＤのため、変更してはいけない)
''' </summary>
Public Enum 科目カテゴリ区分
    ''' <summary>
    ''' These values are search IDs on the subject server, so they follow declaration order:
    ''' Windows入門編 is 0, Excel入門編 is 3 and Access実践編 is 9. Inserting, removing or reordering a
    ''' member renumbers every member after it.
    ''' </summary>
    Windows入門編
    Word入門編
    Word実践編
    Excel入門編
    Excel実践編
    PowerPoint入門編
    PowerPoint実践編
    PowerPointデザイン入門
    Access入門編
    Access実践編
    レポート論文マスター
    ナレローを使ってみよう
    ''' <summary>
    ''' The teacher's-guide categories are 12, 13 and 14. A new category must go after
    ''' レポート論文マスター_指導書 so that it gets 15 and existing IDs stay as they are.
    ''' </summary>
    Excel入門編_指導書
    PowerPoint入門編_指導書
    レポート論文マスター_指導書
End Enum

''' <summary>
''' Here ダミー科目 is 2 and 非表示科目 is 3. In 科目マスター表示区分 the same names are 1 and 2, so convert between
''' these enums by name, not by an integer cast.
''' </summary>
Public Enum 科目カテゴリ表示区分
    ''' <summary>最適科目</summary>
    最適科目
    ''' <summary>インストールされている中でWindiwsOrOfficeVersionが最新の科目</summary>
    インストールされている中でWindiwsOrOfficeVersionが最新の科目
    ''' <summary>ダミー科目</summary>
    ダミー科目
    ''' <summary>非表示科目</summary>
    非表示科目
End Enum

''' <summary>
''' シリーズ区分
''' </summary>
Public Enum シリーズ区分
    はじめようシリーズ
    ''' <summary>
    ''' Members count up from はじめようシリーズ = 0 to 問題募集科目シリーズ = 10, and カスタム科目 is fixed at 99. A
    ''' member added before カスタム科目 takes the next free number, while one added after it would be
    ''' 100.
    ''' </summary>
    Windowsシリーズ
    Wordシリーズ
    Excelシリーズ
    PowerPointシリーズ
    Accessシリーズ
    マスターシリーズ
    コンピュータ適応型テスト
    コンピュータ適応型ラーニング
    試験シリーズ
    問題募集科目シリーズ
    カスタム科目 = 99
End Enum

#End Region

#Region "科目マスター、科目"

''' <summary>'科目マスター.バージョンアップステータス　認証済、インストール済、ダミー科目、非表示科目 ダミー科目を非表示にする処理をするため</summary>
Public Enum 科目ステータス区分
    ''' <summary>認証済</summary>
    認証済
    ''' <summary>インストール済</summary>
    インストール済
    ''' <summary>ダミー科目</summary>
    ダミー科目
    ''' <summary>非表示科目</summary>
    非表示科目
    ''' <summary>支払中科目: a paid (activated) subject</summary>
    支払中科目 = 認証済
    ''' <summary>通常: a subject in normal use (activated)</summary>
    通常 = 認証済
End Enum

''' <summary>
''' 表示科目 is 0, ダミー科目 is 1 and 非表示科目 is 2. The same names are one higher in 科目ステータス区分 and
''' 科目カテゴリ表示区分.
''' </summary>
Public Enum 科目マスター表示区分
    ''' <summary>表示科目</summary>
    表示科目
    ''' <summary>ダミー科目</summary>
    ダミー科目
    ''' <summary>非表示</summary>
    非表示科目

End Enum

#End Region

#Region "コース"

Public Enum クラウド科目区分
    ''' <summary>クラウド科目</summary>
    クラウド科目
    ''' <summary>クラウドCAT科目</summary>
    クラウドCAT科目
    ''' <summary>クラウドCAL科目</summary>
    クラウドCAL科目
    ''' <summary>クラウドカスタム科目</summary>
    クラウドカスタム科目
End Enum

#End Region

#Region "利用者"

''' <summary>
''' 利用者の識別区分　ナレローにおけるグループ
''' </summary>
Public Enum 利用者識別区分
    ''' <summary>PremiumSystem</summary>
    PremiumSystem
    ''' <summary>Univcoop</summary>
    Univcoop
    ''' <summary>Univcoop (the school ID "Lanvitro")</summary>
    Lanvitro = Univcoop
    ''' <summary>Unknown</summary>
    Unknown
End Enum

''' <summary>
''' メールサポート区分
''' </summary>
Public Enum メールサポート区分
    ''' <summary>定期メールサポート</summary>
    定期メールサポート
    ''' <summary>即時メールサポート</summary>
    即時メールサポート
End Enum

#End Region

#Region "システム設定"

''' <summary>
''' 無効スクール is 0, so a field that is never assigned reads as an invalid school, not as 未チェック.
''' </summary>
Public Enum 購入チェック区分
    ''' <summary>無効なスクール</summary>
    無効スクール
    ''' <summary>無効な利用者</summary>
    無効利用者
    ''' <summary>未チェック</summary>
    未チェック
    ''' <summary>チェック済</summary>
    チェック済
End Enum

''' <summary>
''' The numbers differ from スクール区分: 大学生協 is 2 here, while Univcoop is 1 there. The two enums
''' cannot be swapped by value.
''' </summary>
Public Enum マニュアルスクール区分
    ''' <summary>共通</summary>
    共通
    ''' <summary>スクール指定</summary>
    スクール指定
    ''' <summary>大学生協</summary>
    大学生協

End Enum

''' <summary>
''' Local is 0 and so is the default when nothing is assigned.
''' </summary>
Public Enum ps配置区分
    ''' <summary>Local</summary>
    Local
    ''' <summary>Cloud</summary>
    Cloud
End Enum

#End Region

#Region "ライセンス認証"

''' <summary>
''' 未ログイン is 0, so an unset value means not logged in. 利用者 is 1, 管理者 is 2 and メイン運用者 is 3.
''' </summary>
Public Enum ログイン区分
    未ログイン
    利用者
    管理者
    メイン運用者
End Enum

''' <summary>
''' 管理者_運用権限あり is 0, so an unassigned value reads as the administrator with operation rights
''' rather than アシスタント.
''' </summary>
Public Enum 管理者区分
    管理者_運用権限あり
    管理者_運用権限なし
    アシスタント
End Enum

Public Enum 認証方法
    ''' <summary>インターネット</summary>
    インターネット
    ''' <summary>オフライン</summary>
    オフライン
End Enum

#End Region

#Region "自動アップデート"
''' <summary>
''' 自動アップデート区分
''' </summary>
Public Enum 自動アップデート区分
    ''' <summary>無効</summary>
    無効
    ''' <summary>自動</summary>
    自動
    ''' <summary>準自動</summary>
    準自動
End Enum

#End Region

#Region "運用管理ツール"

''' <summary>
''' 問題状態
''' </summary>
Public Enum 問題状態区分
    未解答
    解答済
    スキップ中
End Enum

''' <summary>
''' 日計 is 0 and is the default. 集計曜日 names the first day of a 週計 week and, unlike this enum,
''' starts at 1 with 日曜日.
''' </summary>
Public Enum 集計単位
    ''' <summary>日計</summary>
    日計
    ''' <summary>週計</summary>
    週計
    ''' <summary>月計</summary>
    月計
End Enum

Public Enum グラフ区分
    ''' <summary>習熟度Aの推移</summary>
    習熟度Aの推移
    ''' <summary>学習時間</summary>
    学習時間
    ''' <summary>ポイントの合計</summary>
    ポイントの合計
End Enum

''' <summary>
''' 週計の最初の曜日
''' </summary>
Public Enum 集計曜日
    ''' <summary>日曜日</summary>
    日曜日 = 1
    ''' <summary>月曜日</summary>
    月曜日 = 2
    ''' <summary>火曜日</summary>
    火曜日 = 3
    ''' <summary>水曜日</summary>
    水曜日 = 4
    ''' <summary>木曜日</summary>
    木曜日 = 5
    ''' <summary>金曜日</summary>
    金曜日 = 6
    ''' <summary>土曜日</summary>
    土曜日 = 7
End Enum

#End Region

#Region "その他"

''' <summary>
''' 判定後処理区分　
''' </summary>
Public Enum 判定後処理区分
    ''' <summary>正解　習度をアップ</summary>
    正解
    ''' <summary>正解　連続回答による習度アップ処理は行わない</summary>
    正解_連続アップ不可
    ''' <summary>正解アップ</summary>
    正解アップ
    ''' <summary>正解アップSpecial</summary>
    正解アップSpecial
    ''' <summary>不正解　習熟度を現状のまま　回数を増やす</summary>
    不正解
    ''' <summary>不正解　習熟度をダウンさせる</summary>
    不正解_ダウン
End Enum

#Region "試験"

''' <summary>判定検査モード区分</summary>
Public Enum 判定検査モード区分
    無効
    正解検査
    不正解検査
End Enum

''' <summary>
''' 試験モードが自動的に終了する区分
''' </summary>
Public Enum 試験終了区分
    ''' <summary>制限時間を超えたため終了</summary>
    タイムオーバー
    ''' <summary>制限時間内に終了</summary>
    試験時間内
    ''' <summary>試験を中断するため終了</summary>
    中断
    ''' <summary>CAT,CAL 収束</summary>
    CAT収束
    ''' <summary>CAT,CAL 収束の条件「所定の項目数」に終了</summary>
    CAT項目数
    ''' <summary>CAT 能力の項目がない</summary>
    CAT項目なし
    ''' <summary>全項目を調べ終わった</summary>
    CAT全項目
End Enum

#End Region

#End Region

#End Region
