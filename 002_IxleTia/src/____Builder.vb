''' <summary>
''' A window that lists the slides of one 問題 and marks the current one with "*". Selecting a slide
''' fills a second list with its areas. The area text can be edited and saved through 更新, or its
''' comma-separated values copied into Simulation基準.エリア範囲 before Timer1 is started. A slide can also
''' be made current and shown on the ステージ, after which both the marker and the selection are
''' restored.
''' </summary>
Public Class スライドBuilder

    ''' <summary>
    ''' Holds only the 問題ID, at index 0.
    ''' </summary>
    Dim m_Keys() As Object
    Private Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Sub New(ByVal 問題ID As Integer)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        m_Keys = New Object() {問題ID}
    End Sub

    ''' <summary>
    ''' Looks the problem up again on every access, so edits saved elsewhere are seen by the next
    ''' redraw.
    ''' </summary>
    Private ReadOnly Property 問題() As 問題
        Get
            Return Dalrorio.問題c.FindBy問題ID(m_Keys(0))
        End Get
    End Property

    Private Sub スライドBuilder_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ' Puts the form at the bottom-right of the screen, above the taskbar; for a 300-wide form,
        ' X = 幅 - 298.
        Me.Location = New System.Drawing.Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10) - 画面情報.タスクバーの高さ)

        lbl問題ID.Text = 問題.問題ID
        lblSimulation基準ID.Text = 問題.Simulation基準ID
        スライドリスト再描画()

    End Sub

    ''' <summary>
    ''' Rebuilds the slide rows so that the second column carries "*" only for the row whose ID
    ''' matches the collection's current slide.
    ''' </summary>
    Private Sub スライドリスト再描画()
        listスライド.Items.Clear()

        Dim item As 問題スライド

        For Each item In 問題.問題スライドc
            Dim listviewitem As New System.Windows.Forms.ListViewItem(item.問題スライドID)
            If item.問題スライドID = 問題.問題スライドc.Current問題スライド.問題スライドID Then
                listviewitem.SubItems.Add("*")
            Else
                listviewitem.SubItems.Add("")
            End If
            listスライド.Items.Add(listviewitem)
        Next

    End Sub

    ''' <summary>
    ''' Fills one row per area of the given slide, with the ID in the first column and the raw area
    ''' text in the second.
    ''' </summary>
    Private Sub エリアリスト再描画(ByVal 問題スライドID As Integer)
        listエリア.Items.Clear()

        Dim item As 問題エリア

        For Each item In 問題.問題スライドc.FindBy問題スライドID(問題スライドID).問題エリアc
            Dim listviewitem As New System.Windows.Forms.ListViewItem(item.問題エリアID)
            listviewitem.SubItems.Add(New System.Windows.Forms.ListViewItem.ListViewSubItem(listviewitem, item.エリア))
            listエリア.Items.Add(listviewitem)
        Next
    End Sub

    Private Sub 閉じる_Click(sender As System.Object, e As System.EventArgs) Handles 閉じる.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub listスライド_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles listスライド.SelectedIndexChanged
        ' Clearing the list also raises this event with nothing selected, so that case returns
        ' early.
        If listスライド.SelectedItems.Count = 0 Then Exit Sub
        エリアリスト再描画(listスライド.SelectedItems(0).Text)
    End Sub

    Private Sub btnスライド表示_Click(sender As System.Object, e As System.EventArgs) Handles btnスライド表示.Click, listスライド.DoubleClick
        If listスライド.SelectedItems.Count = 0 Then Exit Sub
        ' The ID is kept because the redraw below discards the selected row.
        Dim 問題スライドID As String = listスライド.SelectedItems(0).Text
        Dalrorio.App構造.Simulation構造.Simulation基準.ステージ.スライドc.SetCurrentスライド(listスライド.SelectedItems(0).Text)
        Dalrorio.App構造.Simulation構造.Simulation基準.ステージ.Show()
        スライドリスト再描画()
        ' The redraw clears the selection; the slide shown is chosen again, so エリア設定 has its slide.
        listスライド.Items.Cast(Of ListViewItem).First(Function(x) x.Text = 問題スライドID).Selected = True
    End Sub

    Private Sub btnエリア設定_Click(sender As System.Object, e As System.EventArgs) Handles btnエリア設定.Click, listエリア.DoubleClick
        If listエリア.SelectedItems.Count = 0 Then
            MsgBox("エリアを選択してください", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The prompt starts with the current area text; Cancel or an empty answer returns "" and
        ' saves nothing.
        Dim エリア As String = InputBox("エリアを入力してください(X,Y,W,Y)", "エリア設定", listエリア.SelectedItems(0).SubItems.Item(1).Text)

        If エリア <> "" Then
            Dim 問題スライドVar As 問題スライド
            問題スライドVar = 問題.問題スライドc.FindBy問題スライドID(listスライド.SelectedItems(0).Text)
            Dim 問題エリアVar As 問題エリア
            問題エリアVar = 問題スライドVar.問題エリアc.FindBy問題エリアID(listエリア.SelectedItems(0).Text)
            問題エリアVar.エリア = エリア
            問題エリアVar.更新()
            エリアリスト再描画(listスライド.SelectedItems(0).Text)
        End If

    End Sub

    Private Sub btnエリア表示_Click(sender As System.Object, e As System.EventArgs) Handles btnエリア表示.Click
        ' Any failure while parsing or assigning, such as fewer than four values, is caught and
        ' dropped without a message.
        Try

            If listエリア.SelectedItems.Count = 0 Then
                MsgBox("エリアを選択してください", MsgBoxStyle.Information)
                Exit Sub
            End If

            If listエリア.SelectedItems(0).SubItems.Item(1).Text = "" Then
                MsgBox("エリアが指定されていません", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The text is read as Left,Top,Width,Height, so "10,20,300,40" gives Left 10, Top 20,
            ' Width 300 and Height 40.
            Dim エリアarray() As String = listエリア.SelectedItems(0).SubItems.Item(1).Text.Split(",")
            With Dalrorio.App構造.Simulation構造.Simulation基準.エリア範囲
                .Left = エリアarray(0)
                .Top = エリアarray(1)
                .Width = エリアarray(2)
                .Height = エリアarray(3)
            End With
            Dalrorio.App構造.Simulation構造.Simulation基準.Timer1.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
End Class
