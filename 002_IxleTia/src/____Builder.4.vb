''' <summary>
''' Edits one 設問基準 record in a form, locating it by four keys passed to the constructor. Load copies
''' the record's IDs and argument strings into the controls and fills the Office基準 combo, selecting
''' the entry whose ID matches the record. Choosing an entry shows that entry's argument patterns
''' and 備考. The register button writes the controls back and calls 更新(), and closing asks the owning
''' 設問判定Builder to redraw its list.
''' </summary>
Public Class 設問基準Builder

    Private Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Sub New(ByVal Keys As Object)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_Keys = Keys
    End Sub
    ''' <summary>
    ''' Holds 問題ID, 設問ID, 設問判定ID and 設問基準ID at indexes 0 to 3, in the order the 設問基準 property's
    ''' lookup chain uses them.
    ''' </summary>
    Private m_Keys() As Object
    ''' <summary>
    ''' Nothing is cached; every access walks the four FindBy lookups again.
    ''' </summary>
    Private ReadOnly Property 設問基準() As 設問基準
        Get
            Return Dalrorio.問題c.FindBy問題ID(m_Keys(0)).設問c.FindBy設問ID(m_Keys(1)).設問判定c.FindBy設問判定ID(m_Keys(2)).設問基準c.FindBy設問基準ID(m_Keys(3))
        End Get
    End Property

    Private Sub frm_設問基準Builder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = DalrorioIcon
        ' Places the form near the lower-right corner, above the taskbar. For example, with 幅 1920
        ' and a form 400 wide, X = 1920 - (400 - 10 + 8) = 1522.
        Me.Location = New Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10) - 画面情報.タスクバーの高さ)
        lbl問題ID.Text = 設問基準.問題ID
        lbl設問ID.Text = 設問基準.設問ID
        lbl設問基準ID.Text = 設問基準.設問基準ID

        Dim I As Integer
        For Each Office基準 As String In Dalrorio.App構造.Office構造.Office基準リスト
            Dim o As Office基準 = Dalrorio.App構造.Office構造.Office基準Factory(Office基準)
            cmbOffice基準.Items.Add(o)
            If o.Office基準ID = 設問基準.Office基準ID Then
                ' Setting SelectedIndex raises SelectedIndexChanged, which fills the pattern
                ' labels. The lines below then set them again from the record's own
                ' Office基準Factory.
                cmbOffice基準.SelectedIndex = I
            End If
            I += 1
        Next Office基準

        txtArgments判定.Text = 設問基準.Argments判定
        txtArgmentsSetup.Text = 設問基準.ArgmentsSetup
        txtArgmentsRemove.Text = 設問基準.ArgmentsRemove
        If 設問基準.Office基準Factory IsNot Nothing Then
            lblArgmentsPattern判定.Text = 設問基準.Office基準Factory.ArgmentsPattern判定
            lblArgmentsPatternSetup.Text = 設問基準.Office基準Factory.ArgmentsPatternSetup
            lblArgmentsPatternRemove.Text = 設問基準.Office基準Factory.ArgmentsPatternRemove
            lbl備考.Text = 設問基準.Office基準Factory.備考
        Else
            lblArgmentsPattern判定.Text = ""
            lblArgmentsPatternSetup.Text = ""
            lblArgmentsPatternRemove.Text = ""
            lbl備考.Text = ""

        End If
    End Sub

    Private Sub btn設問基準登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn設問基準登録.Click
        設問基準.問題ID = lbl問題ID.Text
        設問基準.設問ID = lbl設問ID.Text
        設問基準.設問基準ID = lbl設問基準ID.Text
        ' With no selection, the record keeps its previous Office基準ID.
        If cmbOffice基準.SelectedItem IsNot Nothing Then
            設問基準.Office基準ID = cmbOffice基準.SelectedItem.Office基準ID
        End If
        設問基準.Argments判定 = txtArgments判定.Text
        設問基準.ArgmentsSetup = txtArgmentsSetup.Text
        設問基準.ArgmentsRemove = txtArgmentsRemove.Text
        設問基準.更新()
    End Sub


    Private Sub 閉じる_Click(sender As System.Object, e As System.EventArgs) Handles 閉じる.Click
        ' The owner must be a 設問判定Builder for this cast, so its list shows the saved values.
        CType(Me.Owner, 設問判定Builder).list設問基準再描画()
        Me.Close()
        MyBase.Dispose()

    End Sub

    Private Sub cmbOffice基準_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbOffice基準.SelectedIndexChanged
        If cmbOffice基準.SelectedItem IsNot Nothing Then
            lblArgmentsPattern判定.Text = cmbOffice基準.SelectedItem.ArgmentsPattern判定
            lblArgmentsPatternSetup.Text = cmbOffice基準.SelectedItem.ArgmentsPatternSetup
            lblArgmentsPatternRemove.Text = cmbOffice基準.SelectedItem.ArgmentsPatternRemove
            lbl備考.Text = cmbOffice基準.SelectedItem.備考
        Else
            lblArgmentsPattern判定.Text = ""
            lblArgmentsPatternSetup.Text = ""
            lblArgmentsPatternRemove.Text = ""
            lbl備考.Text = ""

        End If
    End Sub

    Private Sub btnXml判定検査_Click(sender As System.Object, e As System.EventArgs) Handles btnXml判定検査.Click
        ' The XML check form opens only when IsDevelopment is True.
        If IsDevelopment = False Then
            MsgBox("開発環境でないため起動できません")
            Return
        End If


        Dim frm As New Xml判定検査Builder
        frm.Owner = Me
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.WindowState = FormWindowState.Normal
        frm.Show()
    End Sub
End Class
