''' <summary>
''' 管理者権限で行う設定。Dalrorio の AdminActionManager の同名メソッドが配置モードで
''' AdminActionDatabase.xml に書く値を、ここでは HKLM\SOFTWARE\Dalrorio\製品名 に書く
''' (Dalrorio は AdminAction読み込み でどちらからも読む)。
''' </summary>
Public Module Common

    Private ReadOnly Property キー As String
        Get
            Return "SOFTWARE\\Dalrorio\\" & CommonCode.ProductName
        End Get
    End Property

    ''' <summary>
    ''' Input is pairs such as "A-1,B-2". Each comma-separated pair is split on "-": the first part
    ''' is the value name under キー in HKLM and the second is the value. Anything after a second "-"
    ''' is dropped, and a pair with no "-" throws IndexOutOfRangeException.
    ''' </summary>
    Public Sub SetRegistry(レジストリ名と値の配列文字列 As String)
        For Each SD As String In レジストリ名と値の配列文字列.Split(",")
            Dim Name_Value() As String = SD.Split("-")
            CommonCode.レジストリ書き込み(キー, Name_Value(0), Name_Value(1), CommonCode.レジストリ種別.LocalMachine)
        Next
    End Sub

    Public Sub FileCopy(sourceFile As String, targetFile As String)
        System.IO.File.Copy(sourceFile, targetFile, True)
    End Sub

    Public Sub psInitialSettings(プレミアムシステム有効 As Boolean, スクールID As String, 共有型 As Boolean, PCログイン名をログインIDにする As Boolean)
        psInitialSettings_PremiumSystem(プレミアムシステム有効)
        psInitialSettings_SchoolID(スクールID)
    End Sub

    Public Sub psInitialSettings_SchoolID(スクールID As String)
        CommonCode.レジストリ書き込み(キー, "psスクールID", スクールID, CommonCode.レジストリ種別.LocalMachine)
    End Sub

    Public Sub psInitialSettings_PremiumSystem(プレミアムシステム有効 As Boolean)
        CommonCode.レジストリ書き込み(キー, "psプレミアムシステム有効_初期値", プレミアムシステム有効, CommonCode.レジストリ種別.LocalMachine)
    End Sub

    ''' <summary>
    ''' Removes both values that psInitialSettings writes, so the key no longer holds these initial
    ''' settings.
    ''' </summary>
    Public Sub psInitialSettingsClear()
        CommonCode.レジストリ削除(キー, "psプレミアムシステム有効_初期値", CommonCode.レジストリ種別.LocalMachine)
        CommonCode.レジストリ削除(キー, "psスクールID", CommonCode.レジストリ種別.LocalMachine)
    End Sub

End Module
