' Simulates three mouse exercises on one slide: left button down on クリック, right button down on
' 右クリック, and a double-click on ダブルクリック. Each handler hides its target and its label and sets one
' flag. 判定 reports the exercises not yet done. The flags are independent, so the exercises can be
' done in any order.
Namespace Windows7
Public Class クリックとダブルクリック
    Inherits Simulation基準

    ''' <summary>
    ''' Each flag becomes True in its own handler and is never reset here.
    ''' </summary>
    Private m_クリック As Boolean
    Private m_右クリック As Boolean
    Private m_ダブルクリック As Boolean

    '独自に必要
    Public Sub New()

        '設計者のサポートで必要です。
        InitializeComponent()

    End Sub

    '初期設定は独自につくる必要あり
    Protected Overrides Sub 初期設定()
        '基本型
        m_Simulation基準ID = "Windows7.クリックとダブルクリック"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""

        '定義
        ステージ.スライドc.Add(New スライド(0))

        '初期化
        m_クリック = False
        ' All three start pending, so 判定 initially returns all three names.
        m_右クリック = False
        m_ダブルクリック = False

        'このシミュレーションの場合アクティブスライドは一種類のため最初に設定
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub

    'Setup時の処理
    Public Overrides Sub Setup(ByVal Argments As String)
        'Setupずみ
    End Sub

    '判定の実体
    Public Overrides Function 判定(ByVal Argments As String) As String
        ' This builds a list of pending names separated by vbCrLf. Checking for an empty string
        ' avoids a leading line break.
        Dim str As String = ""
        ' For example, if only 右クリック is done, the result is "クリック" & vbCrLf & "ダブルクリック". If all
        ' are done, it is "".
        If m_クリック = False Then
            If str = "" Then
                str = "クリック"
            Else
                str &= vbCrLf & "クリック"
            End If
        End If
        If m_右クリック = False Then
            If str = "" Then
                str = "右クリック"
            Else
                str &= vbCrLf & "右クリック"
            End If
        End If
        If m_ダブルクリック = False Then
            If str = "" Then
                str = "ダブルクリック"
            Else
                str &= vbCrLf & "ダブルクリック"
            End If
        End If

        Return str
    End Function


    Private Sub クリック_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles クリック.MouseDown
        ' A right or middle press on this target is ignored, so it stays visible and pending.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            クリック.Visible = False
            Labelクリック.Visible = False
            m_クリック = True
        End If
    End Sub

    Private Sub 右クリック_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles 右クリック.MouseDown
        ' Only the right button counts here, so a left press leaves this target pending.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            右クリック.Visible = False
            Label右クリック.Visible = False
            m_右クリック = True
        End If
    End Sub

    ''' <summary>
    ''' No button is checked here. Hiding the control afterwards stops it receiving further
    ''' double-clicks.
    ''' </summary>
    Private Sub ダブルクリック_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ダブルクリック.DoubleClick
        ダブルクリック.Visible = False
        Labelダブルクリック.Visible = False
        m_ダブルクリック = True
    End Sub

End Class
End Namespace
