' Simulates a two-press path for 署名の挿入. "挿入" on slide 0 opens slide 1, and "署名" there opens slide
' 2 and marks the task done. 判定 reports only whether that flag is set, Setup does nothing, and no
' arguments are read.
Namespace WindowsVista
    Public Class 署名の挿入

        ''' <summary>
        ''' Becomes True on the "署名" press on slide 1, and nothing here sets it back to False.
        ''' </summary>
        Private m_署名の挿入 As Boolean

        Public Sub New()
            MyBase.New()

            InitializeComponent()
        End Sub

        Protected Overrides Sub 初期設定()
            m_Simulation基準ID = "WindowsVista.署名の挿入"
            m_ArgmentsPattern判定 = ""
            m_ArgmentsPatternSetup = ""

            Me.ステージ.スライドc.Add(New スライド(0))
            Me.ステージ.スライドc.Add(New スライド(1))
            ' Slide 2 gets no areas and the handler has no case for it, so once it is reached
            ' every further press is ignored.
            Me.ステージ.スライドc.Add(New スライド(2))

            Me.ステージ.スライドc(0).エリアc.Add(New エリア("挿入", エリア.エリアState.オフ))

            Me.ステージ.スライドc(1).エリアc.Add(New エリア("署名", エリア.エリアState.オフ))

            Me.m_署名の挿入 = False

            Me.ステージ.スライドc.SetCurrentスライド(0)
        End Sub

        Public Overrides Sub Setup(ByVal Argments As String)

        End Sub

        ''' <summary>
        ''' Returns "" once the task is completed, and otherwise returns the task name as the only
        ''' failure label; Argments is unused.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As String
            If Me.m_署名の挿入 Then
                Return ""
            Else
                Return "署名の挿入"
            End If
        End Function

        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "挿入"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                        Case Else
                            '処理無し
                    End Select
                Case 1
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "署名"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()

                            Me.m_署名の挿入 = True
                        Case Else
                            '処理無し
                    End Select
                Case Else
                    '処理無し
            End Select
        End Sub

    End Class
End Namespace
