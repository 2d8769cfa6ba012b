''' <summary>
''' CAT試験前のアンケートの基本フォーム。派生フォームが アンケート区分 と 項目 を決める。
''' はい＝回答をアンケートとして登録して Dalrorio.CATManager.アンケート に置く（DialogResult.Yes）。
''' </summary>
Public Class Questionary
    Inherits Form

    ''' <summary>
    ''' Saves the answers and closes the dialog with Yes. It is anchored in the bottom panel, so it
    ''' stays in place when OnLoad changes the form's height.
    ''' </summary>
    Friend WithEvents btnYes As New Button With {.Text = "回答する", .Size = New Size(100, 28), .Location = New Point(228, 3)}
    Friend WithEvents btnNo As New Button With {.Text = "回答しない", .Size = New Size(100, 28), .Location = New Point(334, 3)}
    Friend WithEvents btnすべてクリア As New Button With {.Text = "すべてクリア", .Size = New Size(100, 28), .Location = New Point(12, 3)}
    ''' <summary>
    ''' Maps each question key to its input control. OnLoad fills it, and the clear and answer
    ''' buttons read it. A repeated key would overwrite the earlier control here, though both labels
    ''' would still be shown.
    ''' </summary>
    Private ReadOnly m_入力 As New Dictionary(Of String, Control)

    ''' <summary>Answers to show (the start menu's アンケート shows the answers given, read only).</summary>
    Public Property 回答 As Dictionary(Of String, String)

    ''' <summary>
    ''' The school-year choices, shared by the University and Univcoop question sets.
    ''' </summary>
    Protected Shared ReadOnly 学年c As String() = {"1年（入学前）", "1年（入学後）", "2年", "3年", "4年", "その他", "わからない", "答えたくない"}

    ''' <summary>アンケート区分（QuestionaryManager.Getアンケート区分 の値）</summary>
    Protected Overridable ReadOnly Property アンケート区分 As String
        Get
            ' An empty default, so the base form asks nothing; each derived form overrides it with
            ' its own category.
            Return ""
        End Get
    End Property

    ''' <summary>質問（キーと選択肢、選択肢 Nothing は自由記述）</summary>
    Protected Overridable ReadOnly Property 項目 As KeyValuePair(Of String, String())()
        Get
            Return {}
        End Get
    End Property

    ''' <summary>
    ''' With no choices the value stays Nothing, which OnLoad turns into a free-text TextBox instead
    ''' of a ComboBox.
    ''' </summary>
    Protected Shared Function 質問(ByVal キー As String, Optional ByVal 選択肢 As String() = Nothing) As KeyValuePair(Of String, String())
        Return New KeyValuePair(Of String, String())(キー, 選択肢)
    End Function

    Public Sub New()
        Text = "アンケート"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        ' A provisional height; OnLoad resizes the form once the question rows are known.
        ClientSize = New Size(450, 100)
        Dim ボタン = New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        ボタン.Controls.AddRange({btnYes, btnNo, btnすべてクリア})
        Controls.Add(ボタン)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Rows start at y = 12 and are 30 px apart. With four questions y ends at 132, so the form
        ' becomes 450 × 180, leaving room for the 36 px button panel.
        Dim y = 12
        ' 項目 is read once here, so Univcoop's list of co-ops is taken when the form loads.
        For Each q In 項目
            Controls.Add(New Label With {.Text = q.Key, .Location = New Point(12, y + 3), .AutoSize = True})
            Dim c As Control
            If q.Value Is Nothing Then
                c = New TextBox
            Else
                Dim cmb = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                cmb.Items.AddRange(q.Value)
                c = cmb
            End If
            ' Answers shown read-only are matched to questions by key; a question with no saved
            ' answer stays empty.
            If 回答 IsNot Nothing AndAlso 回答.ContainsKey(q.Key) Then c.Text = 回答(q.Key)
            c.Location = New Point(130, y)
            c.Width = 300
            Controls.Add(c)
            m_入力(q.Key) = c
            y += 30
        Next
        ' Height is set after the loop: last row plus 48, enough for the docked panel.
        ClientSize = New Size(450, y + 48)
        ' The base call comes after the controls are built, so Load handlers see the finished
        ' form.
        MyBase.OnLoad(e)
    End Sub

    Private Sub btnすべてクリア_Click(sender As Object, e As EventArgs) Handles btnすべてクリア.Click
        For Each c In m_入力.Values
            ' A DropDownList ComboBox is cleared by deselecting it rather than by setting its
            ' Text.
            If TypeOf c Is ComboBox Then DirectCast(c, ComboBox).SelectedIndex = -1 Else c.Text = ""
        Next
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        ' Setting DialogResult closes a modal dialog without sending anything.
        DialogResult = DialogResult.No
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        ' One entry per question, keyed by question text; an unselected ComboBox gives "".
        Dim 回答 = m_入力.ToDictionary(Function(x) x.Key, Function(x) x.Value.Text)
        Dim utid = Dalrorio.利用者識別子
        ' The respondent's identity comes from Dalrorio.利用者識別子; the answers travel as one
        ' serialized string.
        Dim a As New psService.アンケート With {.アンケート区分 = アンケート区分, .利用者識別区分 = utid.利用者識別区分, .スクールID = utid.スクールID,
            .利用者ID = utid.利用者ID, .DalrorioUniqueKey = utid.DalrorioUniqueKey, .アンケートデータ = CommonCode.DataContractシリアル化ToString(回答)}
        Dim sr As New ServiceClientRun
        ' The call is repeated while it throws ServiceClientRunException. Any other exception
        ' leaves the handler with DialogResult unset, so the dialog stays open.
        Do
            Try
                ' The record the service returns, not the local one, becomes CATManager.アンケート.
                Dalrorio.CATManager.アンケート = sr.RunFunc1(Of psService.アンケート, psService.アンケート)(AddressOf psApp.Service.Addアンケート, a, "アンケート")
                Exit Do
            Catch ex As ServiceClientRunException
            End Try
        Loop
        ' Reached only after the registration succeeded.
        DialogResult = DialogResult.Yes
    End Sub

    ''' <summary>この利用者のこの区分の回答（ないときは Nothing）</summary>
    Protected Shared Function アンケートをダウンロード(ByVal アンケート区分 As String) As psService.アンケート
        Dim sr As New ServiceClientRun
        ' Same retry rule as the answer button; whatever the service returns, including Nothing,
        ' is passed back.
        Do
            Try
                Return sr.RunFunc2(Of String, psService.利用者識別子, psService.アンケート)(AddressOf psApp.Service.Getアンケート, アンケート区分, Dalrorio.利用者識別子, "")
            Catch ex As ServiceClientRunException
            End Try
        Loop
    End Function
End Class

''' <summary>
''' Four questions: three free-text fields and the school year.
''' </summary>
Public Class Questionary_University
    Inherits Questionary
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "University"
        End Get
    End Property
    Protected Overrides ReadOnly Property 項目 As KeyValuePair(Of String, String())()
        Get
            Return {質問("氏名"), 質問("ハンドルネーム"), 質問("学部"), 質問("学年", 学年c)}
        End Get
    End Property
    Public Shared Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("University")
    End Function
End Class

''' <summary>
''' Inherits University's questions and changes only the category. Shadows lets
''' Questionary_University2.Downloadアンケート fetch its own category.
''' </summary>
Public Class Questionary_University2
    Inherits Questionary_University
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "University2"
        End Get
    End Property
    Public Shared Shadows Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("University2")
    End Function
End Class

''' <summary>
''' Same questions as University, filed under category University3.
''' </summary>
Public Class Questionary_University3
    Inherits Questionary_University
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "University3"
        End Get
    End Property
    Public Shared Shadows Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("University3")
    End Function
End Class

''' <summary>
''' Five questions; the first offers the co-op names from CATManager.大学生協リスト.
''' </summary>
Public Class Questionary_Univcoop
    Inherits Questionary
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "Univcoop"
        End Get
    End Property
    Protected Overrides ReadOnly Property 項目 As KeyValuePair(Of String, String())()
        Get
            Return {質問("大学生協", Dalrorio.CATManager.大学生協リスト.Select(Function(x) x.大学生協).ToArray), 質問("氏名"), 質問("ハンドルネーム"), 質問("学部"), 質問("学年", 学年c)}
        End Get
    End Property
    Public Shared Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("Univcoop")
    End Function
End Class

''' <summary>
''' Univcoop's questions under category Univcoop2.
''' </summary>
Public Class Questionary_Univcoop2
    Inherits Questionary_Univcoop
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "Univcoop2"
        End Get
    End Property
    Public Shared Shadows Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("Univcoop2")
    End Function
End Class

''' <summary>
''' Univcoop's questions under category Univcoop3.
''' </summary>
Public Class Questionary_Univcoop3
    Inherits Questionary_Univcoop
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "Univcoop3"
        End Get
    End Property
    Public Shared Shadows Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("Univcoop3")
    End Function
End Class

''' <summary>
''' Three free-text questions, with a department in place of a faculty and no school year.
''' </summary>
Public Class Questionary_Corporation
    Inherits Questionary
    Protected Overrides ReadOnly Property アンケート区分 As String
        Get
            Return "Corporation"
        End Get
    End Property
    Protected Overrides ReadOnly Property 項目 As KeyValuePair(Of String, String())()
        Get
            Return {質問("氏名"), 質問("ハンドルネーム"), 質問("部署")}
        End Get
    End Property
    Public Shared Function Downloadアンケート() As psService.アンケート
        Return アンケートをダウンロード("Corporation")
    End Function
End Class
