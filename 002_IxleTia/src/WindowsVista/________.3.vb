' Grades a recipient field for 複数の宛先を指定 without any click navigation. It uses one slide with no
' areas and a mouse handler that only calls the base class. 判定 compares the 宛先 text with two
' expected addresses.
Namespace WindowsVista
    Public Class 複数の宛先を指定

        Public Sub New()
            MyBase.New()

            InitializeComponent()
        End Sub

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "WindowsVista.複数の宛先を指定"
            m_ArgmentsPattern判定 = "宛先1 As String,宛先2 As String"
            m_ArgmentsPatternSetup = ""

            Me.ステージ.スライドc.Add(New スライド(0))

            Me.ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub Setup(ByVal Argments As String)
            App倍率変換(Me.宛先.Location, Me.宛先.Size)
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As String
            Dim A_Argments As ArrayList = GetArgments(Argments, Me.m_ArgmentsPattern判定)

            ' Either separator is accepted, but the order of the addresses is fixed and there is
            ' no room for a space around the separator. With the arguments "a" and "b", "a;b" and
            ' "a,b" pass, while "b;a" and "a; b" return the task name.
            If 宛先.Text Like A_Argments(0) & ";" & A_Argments(1) _
            OrElse 宛先.Text Like A_Argments(0) & "," & A_Argments(1) Then
                Return ""
            Else
                Return "複数の宛先を指定"
            End If
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

        End Sub

    End Class
End Namespace
