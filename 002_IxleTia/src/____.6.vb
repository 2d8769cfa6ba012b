''' <summary>
''' Keeps a collection of named window position and size presets and applies one to another
''' application's main window. On load the collection is bound, the preset combo box is filled and
''' the first preset's coordinates are copied into the X, Y, W and H text boxes. The last chosen
''' application and preset are then restored from a registry value, which is written again when the
''' form closes. Apply and save both read the four text boxes rather than the stored preset, so
''' unsaved edits take effect. After each change the list and the text boxes are refilled from the
''' collection.
''' </summary>
Public Class 随時処理

    Private Declare Function MoveWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal x As Int32, ByVal y As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal bRepaint As Int32) As Int32

    Private m_ウィンドウc As ウィンドウc

    Public ReadOnly Property ウィンドウc As ウィンドウc
        Get
            ' The collection is created on first use, so every handler shares one instance and the
            ' property never returns Nothing.
            If Me.m_ウィンドウc Is Nothing Then
                Me.m_ウィンドウc = New ウィンドウc
            End If
            Return Me.m_ウィンドウc
        End Get
    End Property

    Private Sub 随時処理_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The value is stored as application, then ".", then preset. For example, "Excel" and
        ' "Half" become "Excel.Half", which Load splits back apart.
        SetRegistry(サブキー区分.CurrentUser_Staff, "随時処理設定", cmbアプリケーション.Text & "." & cmbサイズ.Text)
    End Sub

    Private Sub 随時処理_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Icon = DalrorioIcon
        ' Puts the form at the bottom-left of the screen. For example, with a screen height of
        ' 1080 and a form height of 200, Y is 880.
        Me.Location = New Point(0, 画面情報.高さ - Me.Height)
        Me.ウィンドウc.データバインド()

        ' Item(0) assumes the bound collection holds at least one preset.
        Me.cmbサイズ.Text = Me.ウィンドウc.Item(0).Name

        Me.コンボボックスデータバインド()
        Me.テクストボックスデータバインド()

        Dim 設定 As String = CStr(GetRegistry(サブキー区分.CurrentUser_Staff, "随時処理設定", ""))
        If 設定 <> "" Then
            ' The setting is stored as application & "." & preset, so it is split at the first
            ' dot only and the rest is read back as the preset name.
            Me.cmbアプリケーション.Text = 設定.Split(New Char() {CChar(".")})(0)
            ' For example, "Excel.Left.Half" gives the application "Excel" and the preset
            ' "Left.Half".
            Me.cmbサイズ.Text = 設定.Split(New Char() {CChar(".")}, 2)(1)
        End If

    End Sub

    Private Sub cmbサイズ_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbサイズ.SelectedIndexChanged
        ' Choosing a preset copies its stored coordinates into the four boxes, replacing anything
        ' typed there.
        Me.テクストボックスデータバインド()
    End Sub

    Private Sub btnIE起動_Click(sender As System.Object, e As System.EventArgs) Handles btn起動.Click
        ' Each program is started by executable name. Any other application text only shows a
        ' message box.
        Select Case cmbアプリケーション.Text
            Case "Word"
                System.Diagnostics.Process.Start("WINWORD.EXE")
            Case "Excel"
                System.Diagnostics.Process.Start("EXCEL.EXE")
            Case "PowerPoint"
                System.Diagnostics.Process.Start("POWERPNT.EXE")
            Case "Access"
                System.Diagnostics.Process.Start("MSACCESS.EXE")
            Case "InternetExplorer"
                System.Diagnostics.Process.Start("IExplore.exe")
            Case "WindowsLiveメール"
                System.Diagnostics.Process.Start("wlmail.exe")
            Case Else
                MsgBox("このアプリケーションは起動できません", MsgBoxStyle.SystemModal)
        End Select
    End Sub

    Private Sub btnウィンドウ適用_Click(sender As System.Object, e As System.EventArgs) Handles btnウィンドウ適用.Click

        ' Each case finds the window by its class name, moves and sizes it from the text boxes,
        ' then activates it. CInt throws if a box holds text that is not a number.
        Select Case cmbアプリケーション.Text
            Case "Word"

                API.ウィンドウの位置とサイズの変更("OpusApp", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                API.ウィンドウをアクティブにする("OpusApp")

            Case "Excel"

                API.ウィンドウの位置とサイズの変更("XLMAIN", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                API.ウィンドウをアクティブにする("XLMAIN")

            Case "PowerPoint"

                ' Versions at or above OfficeVersion.Office365 share one frame class. Older
                ' versions use versioned class names, and any other version does nothing.
                If Dalrorio.ClientPC.PowerPointVersion >= OfficeVersion.Office365 Then

                    API.ウィンドウの位置とサイズの変更("PPTFrameClass", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                    API.ウィンドウをアクティブにする("PPTFrameClass")

                Else

                    Select Case Dalrorio.ClientPC.PowerPointVersion

                        Case OfficeVersion.Office2007

                            API.ウィンドウの位置とサイズの変更("PP12FrameClass", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                            API.ウィンドウをアクティブにする("PP12FrameClass")

                        Case OfficeVersion.Office2003

                            API.ウィンドウの位置とサイズの変更("PP11FrameClass", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                            API.ウィンドウをアクティブにする("PP11FrameClass")

                        Case Else
                    End Select

                End If

            Case "Access"

                API.ウィンドウの位置とサイズの変更("OMain", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                API.ウィンドウをアクティブにする("OMain")

            Case "InternetExplorer"

                API.ウィンドウの位置とサイズの変更("IEFrame", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                API.ウィンドウをアクティブにする("IEFrame")

            Case "WindowsLiveメール"

                API.ウィンドウの位置とサイズの変更("Outlook Express Browser Class", New Point(CInt(Me.X.Text), CInt(Me.Y.Text)), New Size(CInt(Me.W.Text), CInt(Me.H.Text)))
                API.ウィンドウをアクティブにする("Outlook Express Browser Class")

            Case "Microsoft Edge"

                ' This case has no class name. Every ApplicationFrameHost process with a non-empty
                ' main window title is moved directly with MoveWindow, with repaint set to 1. None
                ' of them is activated.
                Dim ProcessName As String = "ApplicationFrameHost"

                For Each Process As Process In Diagnostics.Process.GetProcesses

                    If Process.MainWindowTitle.Length = 0 Then
                        '味気ないプロセス
                    Else
                        If Process.ProcessName = ProcessName Then

                            MoveWindow(Process.MainWindowHandle, CInt(Me.X.Text), CInt(Me.Y.Text), CInt(Me.W.Text), CInt(Me.H.Text), 1)

                        End If
                    End If
                Next

        End Select

    End Sub

    Private Sub btn保存_Click(sender As System.Object, e As System.EventArgs) Handles btn保存.Click

        ' The preset is matched by the combo text. If nothing matches, nothing is saved.
        Dim ウィンドウ As ウィンドウ = Me.ウィンドウc.FindByName(Me.cmbサイズ.Text)

        If ウィンドウ IsNot Nothing Then

            ウィンドウ.Location = New Point(CInt(Me.X.Text), CInt(Me.Y.Text))
            ウィンドウ.Size = New Size(CInt(Me.W.Text), CInt(Me.H.Text))

            ' The preset is persisted first, then the list is rebuilt so it matches the stored
            ' collection.
            Me.ウィンドウc.保存()

            Me.コンボボックスデータバインド()

        End If

    End Sub

    Private Sub btnリセット_Click(sender As System.Object, e As System.EventArgs) Handles btnリセット.Click

        ' After the reset, the first preset is reselected and both the list and the boxes are
        ' rebound.
        Me.ウィンドウc.リセット()

        Me.cmbサイズ.Text = Me.ウィンドウc.Item(0).Name

        Me.コンボボックスデータバインド()
        Me.テクストボックスデータバインド()

    End Sub

    Private Sub btn新規_Click(sender As System.Object, e As System.EventArgs) Handles btn新規.Click

        Dim 追加ウィンドウ名 As String = InputBox("名前を入力してください", "名前を入力してください")

        ' InputBox returns an empty string on cancel, so both cancel and a blank name exit here.
        If 追加ウィンドウ名 = "" Then Exit Sub

        Me.ウィンドウc.新規(追加ウィンドウ名)

        Me.コンボボックスデータバインド()

        ' This assumes 新規 appends the new preset at the end. Selecting it raises
        ' SelectedIndexChanged, which fills the boxes.
        Me.cmbサイズ.SelectedItem = Me.ウィンドウc.Item(Me.ウィンドウc.Count - 1).Name

    End Sub

    Private Sub コンボボックスデータバインド()

        ' The list is cleared first so that repeated calls do not duplicate entries.
        Me.cmbサイズ.Items.Clear()
        For Each ウィンドウ As ウィンドウ In Me.ウィンドウc
            Me.cmbサイズ.Items.Add(ウィンドウ.Name)
        Next

    End Sub

    Private Sub テクストボックスデータバインド()

        ' If the name is unknown, the boxes keep their current values.
        Dim ウィンドウ As ウィンドウ = Me.ウィンドウc.FindByName(Me.cmbサイズ.Text)

        If ウィンドウ IsNot Nothing Then

            Me.X.Text = CStr(ウィンドウ.Location.X)
            Me.Y.Text = CStr(ウィンドウ.Location.Y)
            Me.W.Text = CStr(ウィンドウ.Size.Width)
            Me.H.Text = CStr(ウィンドウ.Size.Height)

        End If

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs)
        ' The title shows the fixed prefix followed by the value that API.ウィンドウのハンドルを取得する returns.
        ' This method has no Handles clause.
        Me.Text = "随時処理:" & API.ウィンドウのハンドルを取得する()
    End Sub

End Class
