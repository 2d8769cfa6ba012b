' A colour-list settings form keeps every change in the registry and rebuilds the list from that
' stored value. Add, delete, the file functions and import all read or write the one comma-joined
' string. Add appends an item and saves without redrawing. Delete and import save and then redraw,
' so the numbers shown in the item labels are rebuilt. Applying a colour sets
' DalrorioSettings.DefaultBackColor and then calls AllControls設定 on the owner form.
Imports System.IO.Compression

''' <summary>
''' Keeps the staff user's colour list in the registry value DalrorioBackgroundColor as
''' comma-separated ARGB integers, e.g. black and white give "-16777216,-1".
''' </summary>
Public Class ナレロー色設定

    Private Sub ナレロー色設定_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        背景色リスト再描画()
    End Sub

    Private Sub 背景色作成_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色作成.Click
        Dim colorcolor As New ColorDialog
        If 背景色リスト.SelectedItems.Count <> 0 Then
            ' Starts the dialog on the selected colour, if there is one, so the user can adjust an
            ' existing entry.
            colorcolor.Color = 背景色リスト.SelectedItems(0).BackColor
        End If
        If colorcolor.ShowDialog = DialogResult.OK Then
            ' The label number is the new item's position, for example "(3) -1" when two items
            ' already exist.
            Dim tmpListViewItem As New ListViewItem("(" & (背景色リスト.Items.Count + 1) & ") " & colorcolor.Color.ToArgb())
            tmpListViewItem.BackColor = colorcolor.Color
            背景色リスト.Items.Add(tmpListViewItem)
            背景色リストを保存する()

        End If
    End Sub

    ''' <summary>
    ''' Only the first selected item is removed, and the redraw renumbers the remaining labels from
    ''' 1.
    ''' </summary>
    Private Sub 背景色削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色削除.Click
        If 背景色リスト.SelectedItems.Count = 0 Then
            MsgBox("色を選択してください", MsgBoxStyle.Information)
        Else
            背景色リスト.Items.Remove(背景色リスト.SelectedItems(0))
            背景色リストを保存する()
            背景色リスト再描画()
        End If

    End Sub
    Private Sub 背景色リスト再描画()
        背景色リスト.Items.Clear()
        ' When the value is missing, the default empty string leaves the list empty.
        Dim SETUBIKA As String = GetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioBackgroundColor", "")
        If SETUBIKA <> "" Then
            Dim 数 As Integer = 1
            Dim colors() As String = SETUBIKA.Split(",")
            For Each tmpstr As String In colors
                Dim 色値 As Integer = CInt(tmpstr)

                Dim tmpListViewItem As New ListViewItem("(" & 数 & ") " & 色値)
                tmpListViewItem.BackColor = Color.FromArgb(色値)
                ' White text is set on every rebuilt item, whatever its background colour.
                tmpListViewItem.ForeColor = Color.White
                背景色リスト.Items.Add(tmpListViewItem)
                数 = 数 + 1
            Next
        End If
    End Sub
    Private Sub 背景色リストを保存する()
        SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioBackgroundColor", 背景色リスト文字列表現())
    End Sub
    ''' <summary>
    ''' Joins each item's ARGB integer in list order. For black then white, the first pass gives
    ''' "-16777216" and the second appends ",-1".
    ''' </summary>
    Private Function 背景色リスト文字列表現() As String
        Dim 文字列 As String = ""
        For Each tmpListViewItem As ListViewItem In 背景色リスト.Items
            If 文字列 <> "" Then
                文字列 &= ","
            End If
            文字列 &= tmpListViewItem.BackColor.ToArgb()
        Next
        Return 文字列
    End Function

    Private Sub 背景色設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色設定.Click, 背景色リスト.DoubleClick
        If 背景色リスト.SelectedItems.Count = 0 Then
            MsgBox("色を選択してください", MsgBoxStyle.Information)
        Else
            ' Builds the default colour again from its integer ARGB value instead of using the
            ' item's colour object.
            DalrorioSettings.DefaultBackColor = Color.FromArgb(背景色リスト.SelectedItems(0).BackColor.ToArgb())
            AllControls設定(Me.Owner, Nothing, False)
        End If
    End Sub

    Private Sub 背景色エクスポート_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色エクスポート.Click
        Dim EXPORT As New FolderBrowserDialog
        EXPORT.Description = "エクスポート先を指定してください"
        EXPORT.ShowNewFolderButton = True
        EXPORT.RootFolder = Environment.SpecialFolder.Personal
        ' The file is always written under the fixed name DalrorioBackgroundColor.ini in the
        ' chosen folder.
        If EXPORT.ShowDialog() = DialogResult.OK Then
            テキストファイルに書き込み(背景色リスト文字列表現(), EXPORT.SelectedPath + "\" + "DalrorioBackgroundColor.ini")
            MsgBox("エクスポートしました。", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub 背景色インポート_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 背景色インポート.Click
        Dim IMPORT As New OpenFileDialog
        IMPORT.Title = "インポートする「DalrorioBackgroundColor.ini」ファイル指定してください"
        IMPORT.Filter = "リソースファイル (DalrorioBackgroundColor.ini)|DalrorioBackgroundColor.ini|すべてのファイル (*.*)|*.*"
        IMPORT.FilterIndex = 0
        'デフォルトでマイドキュメントを選択する
        IMPORT.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        '複数のファイルを選択するか
        IMPORT.Multiselect = False

        'ダイアログを表示する
        If IMPORT.ShowDialog() = DialogResult.OK Then
            ' The file text must use the export format; it is parsed as the redraw does before it
            ' goes into the registry.
            Dim 読込文字列 As String = テキストファイルを読み込み(IMPORT.FileName, False)
            ' Empty text skips the check and is still written, which leaves the list empty.
            If 読込文字列 <> "" Then
                Try
                    ' Every piece must convert with CInt. For example, "-1,abc" fails on "abc",
                    ' and the registry is left unchanged.
                    For Each tmpstr As String In 読込文字列.Split(",")
                        Dim 色値 As Integer = CInt(tmpstr)
                    Next
                Catch ex As Exception
                    MsgBox("ファイルの内容が正しくありません。", MsgBoxStyle.Exclamation)
                    Exit Sub
                End Try
            End If
            ' Stores the file text exactly as it was read.
            SetRegistry(サブキー区分.CurrentUser_Staff, "DalrorioBackgroundColor", 読込文字列)
            背景色リスト再描画()
        End If
    End Sub
End Class
