''' <summary>
''' A list-picking dialog: OK closes it with DialogResult.OK only when at least one item of listリスト
''' is selected, and otherwise shows a localized message and stays open. Double-clicking the list
''' also closes it with OK, and Cancel closes it with Cancel. The constructor flag, True for the
''' parameterless constructor, decides whether Load applies DalrorioSettings to all controls.
''' </summary>
Public Class リストSelecter
    Public Property DalrorioSettings有効
    Public Sub New()

        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        DalrorioSettings有効 = True
    End Sub

    Public Sub New(IsDalrorioSettings有効 As Boolean)

        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        DalrorioSettings有効 = IsDalrorioSettings有効
    End Sub

    Public Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' With nothing selected the caller would receive OK with an empty selection, so the dialog
        ' returns before setting DialogResult.
        If Me.listリスト.SelectedItems.Count = 0 Then
            MsgBox(CommonCode.GetResourceString("r161119125756179", "IxleTia.LocalizeResourceString")) : Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub listリスト_DoubleClick(sender As Object, e As EventArgs) Handles listリスト.DoubleClick
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub リストSelecter_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = DalrorioIcon

        If DalrorioSettings有効 Then
            DalrorioSettings.AllControls設定(Me, Nothing, False)
        End If
    End Sub

    Public Sub すべて選択()
        For Each xItem As ListViewItem In Me.listリスト.Items
            xItem.Selected = True
        Next
        ' Focusing the list makes the selection that was just set visible as active.
        Me.listリスト.Select()
    End Sub
End Class
