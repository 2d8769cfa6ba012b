''' <summary>
''' Settings dialog for turning execution-speed measurement on or off and choosing its CSV output
''' file. On load it applies the shared control settings, copies the stored enabled flag into the
''' checkbox and shows the current path on the link label. Clicking the label picks a folder and
''' stores that folder plus "\DebugLog.csv" in Dalrorio. The enabled flag is saved only when OK
''' finds a path already set.
''' </summary>
Public Class 実行速度測定
    ''' <summary>
    ''' 実行速度測定出力先
    ''' </summary>
    Private ReadOnly Property 実行速度測定出力先() As String
        Get
            If Dalrorio.実行速度測定出力先 = "" Then
                Return ""
            Else
                Return Dalrorio.実行速度測定出力先
            End If
        End Get
    End Property
    Private Sub 実行速度測定_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon

        DalrorioSettings.AllControls設定(Me, New System.Windows.Forms.Control() {}, False)

        ck実行速度測定有効.Checked = Dalrorio.実行速度測定有効
        出力先ビルド()
    End Sub
    Private Sub 出力先ビルド()
        If 実行速度測定出力先 = "" Then
            llbl出力先.Text = "出力先：指定されていません"
        Else
            llbl出力先.Text = "出力先：" & 実行速度測定出力先
        End If
    End Sub

    Private Sub llbl出力先_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles llbl出力先.Click
        Dim fbd As New FolderBrowserDialog()

        fbd.Description = "フォルダを指定してください。"
        fbd.RootFolder = System.Environment.SpecialFolder.Desktop
        fbd.SelectedPath = "C:\Windows"
        fbd.ShowNewFolderButton = True

        If fbd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' The path is written to Dalrorio immediately, so it stays changed even if the dialog
            ' is closed without pressing OK.
            Dalrorio.実行速度測定出力先 = fbd.SelectedPath & "\DebugLog.csv"
            出力先ビルド()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Enabling measurement without an output path is refused, leaving the dialog open and the
        ' stored flag unchanged.
        If (ck実行速度測定有効.Checked AndAlso 実行速度測定出力先 = "") Then
            MsgBox("実行速度測定を有効にするためには出力先を指定しなければなりません")
            Return
        End If

        Dalrorio.実行速度測定有効 = ck実行速度測定有効.Checked

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub
End Class
