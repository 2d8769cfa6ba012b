' Simulates turning on automatic Windows Update through seven slides that are clicked through in
' order. Once slide 4 is reached, four radio buttons and two combo boxes appear for the user to
' set, and they are hidden again on OK or キャンセル. Pressing OK sets the completion flag. 判定 then
' checks that flag, the chosen radio button and the two combo box texts against the expected
' period and time from its argument string, and returns a newline-joined list of the items that do
' not match.
Namespace Windows7
    Partial Public Class WindowsUpdate自動更新

        ''' <summary>
        ''' Set True only by OK on slide 4; キャンセル leaves it False.
        ''' </summary>
        Private m_WindowsUpdate自動更新 As Boolean

        Public Sub New()
            MyBase.New()

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

            ' InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

#Region " 初期設定 "
        Protected Overrides Sub 初期設定()

            m_Simulation基準ID = "Windows7.WindowsUpdate自動更新"
            ' 判定 reads the parsed values by position, with arg(0) as the period and arg(1) as the
            ' time, so callers must supply both in this order.
            m_ArgmentsPattern判定 = "期間 As String, 時刻 As String"
            m_ArgmentsPatternSetup = ""

            With Me.ステージ
                .スライドc.Add(New スライド(0))
                .スライドc.Add(New スライド(1))
                .スライドc.Add(New スライド(2))
                .スライドc.Add(New スライド(3))
                .スライドc.Add(New スライド(4))
                .スライドc.Add(New スライド(5))
                .スライドc.Add(New スライド(6))

                .スライドc(0).エリアc.Add("Officeボタン")

                .スライドc(1).エリアc.Add("コントロールパネル")

                .スライドc(2).エリアc.Add(New String() {"アイコン", "セキュリティ"})

                .スライドc(3).エリアc.Add(New String() {"自動更新1", "自動更新2"})

                .スライドc(4).エリアc.Add(New String() {"OK", "キャンセル"})

                ' Slide 6, shown after 閉じる, has no areas and no case in the click handler, so the
                ' walk ends there.
                .スライドc(5).エリアc.Add("閉じる")

                m_WindowsUpdate自動更新 = False

                .スライドc.SetCurrentスライド(0)

            End With

        End Sub
#End Region

#Region " Setup "
        Public Overrides Sub Setup(ByVal Argments As String)


        End Sub
#End Region

#Region " 判定 "
        ''' <summary>
        ''' For example, with the flag True, r更新自動 checked, cmb期間 matching arg(0) and cmb時刻 not
        ''' matching arg(1), only "自動更新時刻" is returned; if every check passes, the result is empty.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As String

            Dim Msg As String = ""

            ' 変更があるか確認
            If Not m_WindowsUpdate自動更新 Then
                Msg = "自動更新の設定 "
            End If
            If Not r更新自動.Checked Then
                ' A newline is added only when an earlier item exists, so the list never starts
                ' with a blank line.
                If Msg <> "" Then
                    Msg += vbNewLine
                End If
                Msg += "自動更新"
            End If

            Dim arg As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            If cmb期間.Text <> arg(0) Then
                If Msg <> "" Then
                    Msg += vbNewLine
                End If
                Msg += "自動更新期間"
            End If
            If cmb時刻.Text <> arg(1) Then
                If Msg <> "" Then
                    Msg += vbNewLine
                End If
                Msg += "自動更新時刻"
            End If

            Return Msg

        End Function
#End Region

#Region " MainPictureBox_MouseDown "
        Protected Overrides Sub MainPictureBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MainPictureBox.MouseDown
            MyBase.MainPictureBox_MouseDown(sender, e)

            Select Case Me.ステージ.スライドc.Currentスライド.スライドID
                Case 0 ' Officeボタン
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "Officeボタン"
                            Me.ステージ.スライドc.SetCurrentスライド(1)
                            Me.ステージ.Show()
                    End Select

                Case 1 ' コントロールパネル
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "コントロールパネル"
                            Me.ステージ.スライドc.SetCurrentスライド(2)
                            Me.ステージ.Show()
                    End Select

                Case 2 ' アイコン
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' Either of the two areas on slide 2 leads to slide 3.
                        Case "アイコン", "セキュリティ"
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                    End Select

                Case 3 ' 自動更新
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "自動更新1", "自動更新2"
                            Me.ステージ.スライドc.SetCurrentスライド(4)
                            Me.ステージ.Show()
                            ラジオボタン設定(True)
                    End Select

                Case 4
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        ' The radio and combo values chosen on slide 4 stay as they are after the
                        ' controls are hidden, and 判定 reads them later.
                        Case "OK"
                            Me.ステージ.スライドc.SetCurrentスライド(5)
                            Me.ステージ.Show()
                            ラジオボタン設定(False)
                            ' フラグ変更
                            m_WindowsUpdate自動更新 = True

                        Case "キャンセル"
                            ' キャンセル goes back to slide 3 without resetting the controls, so
                            ' reopening slide 4 shows the earlier choices.
                            Me.ステージ.スライドc.SetCurrentスライド(3)
                            Me.ステージ.Show()
                            ラジオボタン設定(False)
                    End Select

                Case 5
                    Select Case Me.ステージ.スライドc.Currentスライド.エリア判定(e.X, e.Y).Name
                        Case "閉じる"
                            Me.ステージ.スライドc.SetCurrentスライド(6)
                            Me.ステージ.Show()
                    End Select

            End Select

        End Sub
#End Region

        ''' <summary>
        ''' The button being unchecked returns early, so only the newly checked one decides the
        ''' state; the period and time boxes are usable only while r更新自動 is chosen.
        ''' </summary>
        Private Sub ラジオボタン_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles r更新自動.CheckedChanged, rダウンロードのみ.CheckedChanged, r更新確認のみ.CheckedChanged, r更新確認しない.CheckedChanged

            Dim rb As RadioButton = CType(sender, RadioButton)
            If rb.Checked = False Then
                Return
            End If
            If rb.Name = "r更新自動" Then
                cmb期間.Enabled = True
                cmb時刻.Enabled = True
            Else
                cmb期間.Enabled = False
                cmb時刻.Enabled = False
            End If

        End Sub

#Region " ラジオボタン設定 Sub "
        ''' <summary>
        ''' Shows or hides all four radio buttons and both combo boxes together.
        ''' </summary>
        Private Sub ラジオボタン設定(ByVal Visible As Boolean)
            r更新自動.Visible = Visible
            rダウンロードのみ.Visible = Visible
            r更新確認のみ.Visible = Visible
            r更新確認しない.Visible = Visible
            cmb期間.Visible = Visible
            cmb時刻.Visible = Visible
        End Sub
#End Region

    End Class
End Namespace
