' Simulates adding a second desktop through Task View and then switching to it, and tracks the two
' steps separately. Clicks move slides 0 through 3 in order. The slide-1 click sets the add flag,
' the slide-2 click sets the show flag, and 判定 joins the names of the unfinished steps with
' newlines.
Namespace Windows11
Public Class マルチデスクトップ1
    Inherits Simulation基準

    Private m_マルチデスクトップ追加 As Boolean
    Private m_マルチデスクトップ表示 As Boolean

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub
    Protected Overrides Sub 初期設定()
        m_Simulation基準ID = "Windows11.マルチデスクトップ1"
        m_ArgmentsPattern判定 = ""
        m_ArgmentsPatternSetup = ""
        ステージ.スライドc.Add(4)
        ステージ.スライドc(0).エリアc.Add("タスクビューボタン")
        ステージ.スライドc(1).エリアc.Add("新しいデスクトップ")
        ステージ.スライドc(2).エリアc.Add("デスクトップ2")
        m_マルチデスクトップ追加 = False
        m_マルチデスクトップ表示 = False
        ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim str As String = ""
        ' Example: after adding but before switching, only "新しいデスクトップの表示" is returned; with both
        ' flags set, the result is "".
        If Not m_マルチデスクトップ追加 Then str = "新しいデスクトップの追加"
        If Not m_マルチデスクトップ表示 Then
            If str <> "" Then str = str & vbNewLine
            str = str & "新しいデスクトップの表示"
        End If
        Return str
    End Function
    Dim flag As Boolean
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        Call MyBase.MainPictureBox_MouseDown(sender, e)
        ' Alternates on each call, so the first invocation is handled and the next one returns
        ' early without hit-testing.
        If flag = True Then
            flag = False
            Return
        End If
        flag = True

        Select Case ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "タスクビューボタン"
                        ステージ.スライドc.SetCurrentスライド(1)
                        ステージ.Show()
                End Select
            Case 1
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "新しいデスクトップ"
                        ステージ.スライドc.SetCurrentスライド(2)
                        m_マルチデスクトップ追加 = True
                        ステージ.Show()
                End Select
            ' Reachable only after the add click, so the show flag is never set without the add
            ' flag.
            Case 2
                Select Case ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "デスクトップ2"
                        ステージ.スライドc.SetCurrentスライド(3)
                        m_マルチデスクトップ表示 = True
                        ステージ.Show()
                End Select
        End Select
    End Sub
End Class
End Namespace
