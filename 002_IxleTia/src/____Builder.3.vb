''' <summary>
''' Edit form for one 設問設定 record. On load it finds the record through three keys and shows its IDs
''' and argument texts. It fills the Office設定 combo box from Dalrorio.App構造.Office構造 and preselects
''' the entry matching the record. Choosing another entry refreshes the pattern and 備考 labels from
''' that item. The register button copies the form values back into the record and calls 更新(), and
''' closing asks the owning 設問Builder to redraw its list.
''' </summary>
Public Class 設問設定Builder
    Inherits System.Windows.Forms.Form


    Dim m_Keys As Object()

    ''' <summary>
    ''' Looked up anew on every read, using m_Keys(0), (1) and (2) as 問題ID, 設問ID and 設問設定ID, so each
    ''' access walks all three collections.
    ''' </summary>
    Private ReadOnly Property 設問設定() As 設問設定
        Get
            Return Dalrorio.問題c.FindBy問題ID(m_Keys(0)).設問c.FindBy設問ID(m_Keys(1)).設問設定c.FindBy設問設定ID(m_Keys(2))
        End Get
    End Property

    Private Sub New()
        ' この呼び出しは、Windows フォームデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Keys is stored as Object(), so it must be an array of at least three keys; the record itself
    ''' is not fetched until Load.
    ''' </summary>
    Public Sub New(ByVal Keys As Object)
        ' この呼び出しは、Windows フォームデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        m_Keys = Keys

    End Sub

    Private Sub frm_設問設定Builder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'WindowsOSには全部つけておく
        Me.Icon = DalrorioIcon

        'ファームの位置を決める
        Me.Location = New Point(画面情報.幅 - (Me.Width - 10 + 8), 画面情報.高さ - (Me.Height - 13 + 10) - 画面情報.タスクバーの高さ)


        Me.lbl問題ID.Text = 設問設定.問題ID
        Me.lbl設問ID.Text = 設問設定.設問ID
        Me.lbl設問設定ID.Text = 設問設定.設問設定ID


        Dim Office設定ID As String
        ' Nothing gives 0 here, and Index counts items already added, so it equals the position of
        ' the item just added; with no matching ID nothing is selected.
        Dim Index As Integer = Nothing

        'Office設定コンボボックス
        For Each Office設定ID In Dalrorio.App構造.Office構造.Office設定リスト

            Dim Office設定 As Office設定 = Dalrorio.App構造.Office構造.Office設定Factory(Office設定ID)

            Me.cmbOffice設定.Items.Add(Office設定)

            If Office設定.Office設定ID = 設問設定.Office設定ID Then

                ' Setting SelectedIndex raises SelectedIndexChanged, which fills the pattern
                ' labels; the block below sets them again from the record's own Office設定.
                Me.cmbOffice設定.SelectedIndex = Index

            End If

            Index += 1

        Next

        Me.txtArgmentsSetup.Text = 設問設定.ArgmentsSetup
        Me.txtArgmentsRemove.Text = 設問設定.ArgmentsRemove
        Me.txtArgmentsSetupRemove.Text = 設問設定.ArgmentsSetupRemove


        'Office設定が作られていたら
        If 設問設定.Office設定Factory() IsNot Nothing Then

            Me.lblArgmentsPatternSetup.Text = 設問設定.Office設定Factory().ArgmentsPatternSetup
            Me.lblArgmentsPatternRemove.Text = 設問設定.Office設定Factory().ArgmentsPatternRemove
            Me.lblArgmentsPatternSetupRemove.Text = 設問設定.Office設定Factory().ArgmentsPatternSetupRemove
            Me.lbl備考.Text = 設問設定.Office設定Factory().備考

        Else

            Me.lblArgmentsPatternSetup.Text = ""
            Me.lblArgmentsPatternRemove.Text = ""
            Me.lblArgmentsPatternSetupRemove.Text = ""
            Me.lbl備考.Text = ""

        End If

    End Sub

    Private Sub btn設問設定登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn設問設定登録.Click

        設問設定.問題ID = Me.lbl問題ID.Text
        設問設定.設問ID = Me.lbl設問ID.Text
        設問設定.設問設定ID = Me.lbl設問設定ID.Text

        ' With no selection the record keeps its previous Office設定ID.
        If Me.cmbOffice設定.SelectedItem IsNot Nothing Then
            設問設定.Office設定ID = Me.cmbOffice設定.SelectedItem.Office設定ID
        End If

        設問設定.ArgmentsSetup = Me.txtArgmentsSetup.Text
        設問設定.ArgmentsRemove = Me.txtArgmentsRemove.Text
        設問設定.ArgmentsSetupRemove = Me.txtArgmentsSetupRemove.Text

        設問設定.更新()

    End Sub
    Private Sub 閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 閉じる.Click
        ' Owner must be a 設問Builder or the cast throws; its list is redrawn before this form
        ' closes.
        DirectCast(Me.Owner, 設問Builder).list設問設定再描画()


        Me.Close()
        MyBase.Dispose()
    End Sub

    Private Sub cmbOffice設定_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOffice設定.SelectedIndexChanged

        ' SelectedItem is read late-bound as an Office設定; with nothing selected the labels are
        ' cleared.
        If Me.cmbOffice設定.SelectedItem IsNot Nothing Then

            Me.lblArgmentsPatternSetup.Text = Me.cmbOffice設定.SelectedItem.ArgmentsPatternSetup
            Me.lblArgmentsPatternRemove.Text = Me.cmbOffice設定.SelectedItem.ArgmentsPatternRemove
            Me.lblArgmentsPatternSetupRemove.Text = Me.cmbOffice設定.SelectedItem.ArgmentsPatternSetupRemove
            Me.lbl備考.Text = Me.cmbOffice設定.SelectedItem.備考

        Else

            Me.lblArgmentsPatternSetup.Text = ""
            Me.lblArgmentsPatternRemove.Text = ""
            Me.lblArgmentsPatternSetupRemove.Text = ""
            Me.lbl備考.Text = ""

        End If


    End Sub
  
End Class
