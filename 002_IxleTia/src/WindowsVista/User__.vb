' Two mail-addressing simulation screens share one pattern: 初期設定 registers slides and the argument
' pattern, Setup rescales the input boxes, and 判定 checks what the user typed. 判定 splits the
' argument string by the pattern, tests each box with Like, and returns the names of failing
' fields joined by newlines, or an empty string when all match. BCCの利用 also advances through three
' slides as the user clicks named areas.
Namespace WindowsVista
Public Class CCの利用
    Inherits Simulation基準

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.CCの利用"
        ' 判定 reads these values by position: vags(0) is matched against 宛先 and vags(1) against CC.
        Me.m_ArgmentsPattern判定 = "宛先 As String,CC As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(Me.宛先.Location, Me.宛先.Size)
        App倍率変換(Me.CC.Location, Me.CC.Size)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim vags As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
        Dim Msg As String = ""
        ' Like treats the expected value as a pattern, so wildcards such as * or ? in it match
        ' loosely. If both fields fail, the result is "宛先" & vbCrLf & "CC".
        If Not Me.宛先.Text Like vags(0) Then Msg = "宛先"
        If Not Me.CC.Text Like vags(1) Then
            If Msg <> "" Then Msg &= vbCrLf
            Msg &= "CC"
        End If
        Return Msg
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
    End Sub
End Class

Public Class BCCの利用
    Inherits Simulation基準

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Protected Overrides Sub 初期設定()
        Me.m_Simulation基準ID = "WindowsVista.BCCの利用"
        Me.m_ArgmentsPattern判定 = "宛先 As String,BCC1 As String,BCC2 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        Me.ステージ.スライドc.Add(New スライド(1))
        Me.ステージ.スライドc.Add(New スライド(2))
        ' The area names are what MouseDown compares against to decide which click advances the
        ' slide.
        Me.ステージ.スライドc(0).エリアc.Add(New エリア("表示", エリア.エリアState.オフ))
        Me.ステージ.スライドc(1).エリアc.Add(New エリア("すべてのヘッダー", エリア.エリアState.オフ))
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        App倍率変換(Me.宛先.Location, Me.宛先.Size)
        App倍率変換(Me.BCC.Location, Me.BCC.Size)
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim vags As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)
        Dim Msg As String = ""
        If Not Me.宛先.Text Like vags(0) Then Msg = "宛先"
        ' The two addresses must appear in the given order, joined by ";" or "," with no space:
        ' with "a" and "b", "a;b" and "a,b" pass, but "b;a" and "a; b" fail.
        If Not (Me.BCC.Text Like vags(1) & ";" & vags(2) OrElse Me.BCC.Text Like vags(1) & "," & vags(2)) Then
            If Msg <> "" Then Msg &= vbCrLf
            Msg &= "BCC"
        End If
        Return Msg
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
        ' Slide 0 moves to 1 on "表示", and slide 1 moves to 2 on "すべてのヘッダー"; other clicks, and any
        ' click on slide 2, change nothing.
        Select Case Me.ステージ.スライドc.Currentスライド.スライドID
            Case 0
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "表示"
                        Me.ステージ.スライドc.SetCurrentスライド(1)
                        Me.ステージ.Show()
                    Case Else
                End Select
            Case 1
                Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                    Case "すべてのヘッダー"
                        Me.ステージ.スライドc.SetCurrentスライド(2)
                        Me.ステージ.Show()
                        ' The input boxes are made visible only when slide 2 is reached.
                        Me.宛先.Visible = True
                        Me.BCC.Visible = True
                    Case Else
                End Select
            Case 2
        End Select
    End Sub
End Class
End Namespace
