' A form with three constructors: one without arguments, one taking course IDs and extra download
' items with m_ローカル False, and one taking a data object with m_ローカル True. The data constructor
' creates a default psApp.スクール if none exists, then binds the data before InitializeComponent
' builds the controls.
Imports Dalrorio

Partial Public Class ps管理ツール
    Inherits System.Windows.Forms.Form

    'For デバック用
    Private Sub New()
        m_メールサポートバインド中 = True
        m_ローカル = False
        InitializeComponent()
    End Sub

    Public Sub New(ByVal _CurrentCourseIDc_Multiple As Integer(),
                   ByVal _追加ダウンロードアイテム As String(),
                   ByVal _コース選択からの呼び出し As Boolean)
        m_メールサポートバインド中 = True
        m_ローカル = False

        m_コース選択からの呼び出し = _コース選択からの呼び出し
        CurrentCourseIDc_Multiple = _CurrentCourseIDc_Multiple
        ' The array needs at least one element, or this index throws.
        CurrentCourseID = _CurrentCourseIDc_Multiple(0)
        追加ダウンロードアイテム = _追加ダウンロードアイテム

        'この呼び出しはデザイナで必要です。
        InitializeComponent()
    End Sub

    Public Sub New(ByVal data As ps管理ツールデータ)
        m_メールサポートバインド中 = True
        m_ローカル = True

        If psApp.スクール Is Nothing Then
            psApp.スクール = New psService.スクール
            psApp.スクール.個人情報を登録しない = False
            psApp.スクール.スクール科目 = Dalrorio.科目c.文字列表現()
            Dim 今日 = Today
            ' The school year runs April 1 to March 31; a date in February 2024 gives 2023-04-01
            ' to 2024-03-31, while one in May 2024 gives 2024-04-01 to 2025-03-31.
            If 今日.Month >= 4 AndAlso 今日.Month <= 12 Then
                psApp.スクール.年度開始日 = New Date(今日.Year, 4, 1)
                psApp.スクール.契約終了日 = New Date(今日.Year + 1, 3, 31)
            Else
                psApp.スクール.年度開始日 = New Date(今日.Year - 1, 4, 1)
                psApp.スクール.契約終了日 = New Date(今日.Year, 3, 31)
            End If
        End If

        データバインド(data)

        'この呼び出しはデザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Microsoft Windows フォーム デザイナで必要です。

    Private DoubleClicking As Boolean = False

    Private list例外 As New List(Of Control)
    ''' <summary>
    ''' Starts as "Cancel" until other code in the class changes it.
    ''' </summary>
    Private m_MyDialogResult As String = "Cancel"

    Private m_メールサポートバインド中 As Boolean = False
    Private 提出済ロックを無効にする As Boolean = False

    Private defaultColor As Color = Color.FromArgb(224, 224, 224)
    Private selectedColor As Color = Color.White
    Private m_問題ダウンロード中 As Boolean = False
    Private isRunningXPOrLater As Boolean = OSFeature.Feature.IsPresent(OSFeature.Themes)

    Private groupColumn As Integer = 2

End Class
