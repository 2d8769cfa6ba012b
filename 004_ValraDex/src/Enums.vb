''' <summary>
''' Defines the shared enumerations for install mode, detected Windows and Office versions,
''' environment-fit results, subject categories and statuses, automatic-update mode and update
''' kinds. The version enums list releases in ascending numeric order, so comparisons and Max pick
''' the newer release. Unknown sits at -1, below every release, and UnknownLatestVersion at 999,
''' above every release.
''' </summary>
Public Enum InstallType
    MediaInstall = 0
    ServicePack = 1
    ProgramOnly = 2
    Update = 3
    Uninstall = 4
End Enum

Public Enum OfficeVersion
    Unknown = -1
    OfficeXP = 0
    Office2003 = 1
    Office2007 = 2
    Office2010 = 3
    Office2013 = 4
    Office2016 = 5
    ''' <summary>
    ''' The gap up to 999 means a version newer than those listed still compares greater than
    ''' Office2016.
    ''' </summary>
    UnknownLatestVersion = 999
End Enum

Public Enum WindowsVersion
    Unknown = -1
    WindowsXP = 0
    WindowsVista = 1
    Windows7 = 2
    Windows8 = 3
    Windows81 = 4
    ''' <summary>
    ''' Windows10 is 5, so Max over a list holding Windows7 (2) and Windows10 (5) yields Windows10.
    ''' </summary>
    Windows10 = 5
    UnknownLatestVersion = 999
End Enum

''' <summary>
''' Zero is the fit case, and each other value names which requirement failed.
''' </summary>
Public Enum 動作環境適合区分
    適合 = 0
    Office未インストール = 1
    OfficeVersion不適合 = 2
    WindowsVersion不適合 = 3
End Enum

Public Enum 科目カテゴリインストール科目区分
    最適科目 = 0
    WindowsOrOfficeVersionが最新の科目 = 1
    非表示科目 = 2
    非帰属_インストールされている科目 = 3
    非帰属_非表示科目 = 4
End Enum

Public Enum 科目カテゴリ区分
    Windows入門編 = 0
    Word入門編 = 1
    Word実践編 = 2
    Excel入門編 = 3
    Excel実践編 = 4
    PowerPoint入門編 = 5
    PowerPoint実践編 = 6
    Access入門編 = 7
    Access実践編 = 8
    レポート論文マスター = 9
    ナレローを使ってみよう = 10
    Excel入門編_指導書 = 11
    PowerPoint入門編_指導書 = 12
    レポート論文マスター_指導書 = 13
End Enum

Public Enum 科目ステータス区分
    非表示科目 = 0
    ダミー科目 = 1
    インストール済 = 2
    認証済 = 3
End Enum

Public Enum 自動アップデート区分
    無効 = 0
    自動 = 1
    準自動 = 2
End Enum

''' <summary>
''' アップデート.アップデート区分の値。DalrorioCloudService.UpdateType と同じ値を持つ
''' </summary>
Public Enum アップデート区分
    科目データ削除 = DalrorioCloudService.UpdateType.SubjectDataDelete
    科目データ = DalrorioCloudService.UpdateType.SubjectData
    問題データ = DalrorioCloudService.UpdateType.QuestionData
End Enum

Public Interface IUpdateStructure
    ''' <summary>
    ''' サービスパックのUpdateList.xmlだけに現れるアップデート区分（UpdateTypeのどの値とも重ならない）
    ''' </summary>
    Enum AddupdateKubun
        SP専用 = 4
    End Enum
End Interface
