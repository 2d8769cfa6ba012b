' Checks that two recipients were typed into one box. There is a single slide and no click
' handling beyond the base handler, so the result of 判定 rests on 宛先's text alone.
Namespace Windows8
Public Class 複数の宛先を指定
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub

    Protected Overrides Sub 初期設定()
        'Simulation設定===================================================================
        m_Simulation基準ID = "Windows8.複数の宛先を指定"
        ' 判定 expects the two recipients, in order, as its arguments.
        m_ArgmentsPattern判定 = "宛先1 As String,宛先2 As String"
        m_ArgmentsPatternSetup = ""
        Me.ステージ.スライドc.Add(New スライド(0))
        '最初のスライド設定===============================================================
        Me.ステージ.スライドc.SetCurrentスライド(0)
    End Sub
    Public Overrides Sub Setup(ByVal Argments As String)
        Dalrorio.App倍率変換(宛先.Location, 宛先.Size)
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As String
        Dim ArgmentItems As System.Collections.ArrayList
        ArgmentItems = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
        ' Either separator is accepted, with no space and in the given order. For 宛先1 "A" and 宛先2
        ' "B", the text "A;B" or "A,B" passes, while "A; B" or "B;A" fails unless the arguments
        ' carry Like wildcards.
        If 宛先.Text Like ArgmentItems(0) & ";" & ArgmentItems(1) _
 OrElse 宛先.Text Like ArgmentItems(0) & "," & ArgmentItems(1) Then
            Return ""
        Else
            Return "複数の宛先を指定"
        End If
    End Function
    Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MainPictureBox.MouseDown
        MyBase.MainPictureBox_MouseDown(sender, e)
    End Sub
End Class
End Namespace
