Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' Activation through the activation form, its checks before the service, the user's cancel of an
''' activation Act.ini records, and the direct-link start. The cloud-service replacement (services.sh)
''' refuses every licence operation, so activating and cancelling end in its refusal.
''' </summary>
<Collection("ProductFolder")>
Public Class LicenceTests

    ''' <summary>
    ''' Every file these tests lay out or check, including Act.ini, lives in this one product
    ''' folder; the xUnit collection attribute keeps tests that share it from running in parallel.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)
    ''' <summary>
    ''' Covers static and instance, public and non-public members, so one set finds the shared m_認証c
    ''' field, the message box's msgbox_text field and the private StartUp.Main.
    ''' </summary>
    Private Const Flags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public

    ''' <summary>S01 installed (product 1 holds it), no activation recorded unless 認証 names a serial.</summary>
    Private Shared Sub LayOut(Optional 認証 As String = Nothing)
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.QuestionData))
        ' Lists S01 as the only installed subject.
        File.WriteAllText(Path.Combine(Folder, "Subjects.ini"), "<DataSetSubjects><科目tbl><科目ID>S01</科目ID></科目tbl></DataSetSubjects>")
        ' Ties product 1 to S01 and names the subject, so S01 is known both as installed and as a
        ' product's subject.
        File.WriteAllText(Path.Combine(Folder, "SetupSettings.ini"), "<DataSetSetupSettings>" &
            "<製品マスター><製品ID>1</製品ID><製品名>Pack</製品名><科目ID>S01</科目ID></製品マスター>" &
            "<科目マスター><科目ID>S01</科目ID><科目名>Windows</科目名></科目マスター></DataSetSetupSettings>")
        ' File.Delete does not throw when the file is missing, so each test starts with no
        ' activation recorded whether or not an earlier test left one.
        File.Delete(Path.Combine(Folder, "Act.ini"))
        If 認証 IsNot Nothing Then Dalrorio.AdminActionManager.Activate("S01", 認証) ' the record DorteRio Activate writes
        ' Sets the shared m_認証c to Nothing, so activation state held from an earlier test does not
        ' carry over into the Act.ini just laid out.
        GetType(Dalrorio).GetField("m_認証c", Flags).SetValue(Nothing, Nothing)
        ' Rebinds the subject master so it reflects the SetupSettings.ini written above.
        Dalrorio.科目マスターc.バインド()
        Dalrorio.ナレロー二重起動チェックを無効にする = True
    End Sub

    ''' <summary>Runs the action while every message box is read and answered Yes; returns the boxes' texts.</summary>
    Private Shared Function Boxes(action As Action, Optional other As Action(Of Form) = Nothing) As List(Of String)
        ' A Windows Forms timer ticks only through the UI message loop, so while action blocks,
        ' ticks arrive only inside the modal loops it opens, such as a message box or ShowDialog.
        Dim shown As New List(Of String)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' ToList snapshots OpenForms, because answering a box or running
                               ' the callback can open or close forms during the loop.
                               For Each f In Application.OpenForms.Cast(Of Form).ToList
                                   If f.GetType.Name.Contains("MessageBox") Then
                                       ' Each entry is the box's title, a line feed, then its
                                       ' text; if msgbox_text is absent, the ?. gives Nothing and
                                       ' CStr turns it into an empty text.
                                       shown.Add(f.Text & vbLf & CStr(f.GetType.GetField("msgbox_text", Flags)?.GetValue(f)))
                                       ' Setting DialogResult on a form shown modally closes it,
                                       ' so confirmations are accepted as Yes as well.
                                       f.DialogResult = DialogResult.Yes
                                   ElseIf other IsNot Nothing AndAlso f.Visible Then
                                       ' Runs on every tick for every visible form, so the
                                       ' callback must guard itself against handling the same form
                                       ' twice.
                                       other(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            ' Stopping in Finally keeps the timer from answering boxes of later tests when action
            ' throws.
            t.Stop()
        End Try
        Return shown
    End Function

    Private Shared Sub Main(問題ID As String)
        ' The link payload is four comma-separated fields ending with subject S01 and the question
        ' ID; it is encrypted, Base64-encoded, then prefixed with the narerodirectlink: scheme.
        Dim payload = CommonCode.Base64エンコード(CommonCode.EncryptString("QuestionDirectOpen,https://www.example.jp,S01," & 問題ID, "YOUR_DIRECT_LINK_KEY"))
        ' Invoke takes the arguments as an object array, so the String() is wrapped as Main's
        ' single parameter.
        GetType(Dalrorio).Assembly.GetType("IxleTia.StartUp").GetMethod("Main", Flags).Invoke(Nothing, {New String() {"narerodirectlink:" & payload}})
    End Sub

    <Fact>
    Public Sub ActivationEndsInTheServicesRefusal()
        LayOut()
        Using form As New ActivateForm(True)
            ' Ten letters and digits without a hyphen pass the form's own checks, so OK reaches
            ' the service, unlike the inputs in
            ' AnEmptyOrMalformedSerialNumberNeverReachesTheService.
            Member(form, "txtシリアルNO").Text = "abcde12345"
            Dim shown = Boxes(Sub() Handler(form, "btnOK_Click"))
            Assert.Contains(shown, Function(x) x.Contains("LicenceRefused"))
            Assert.Contains(shown, Function(x) x.Contains("このシリアルNOでは認証できません"))
            ' The form must not close as accepted after the refusal.
            Assert.NotEqual(DialogResult.OK, form.DialogResult)
        End Using
        Assert.False(File.Exists(Path.Combine(Folder, "Act.ini")))
    End Sub

    <Fact>
    Public Sub TheResearchPartnersActivationIsRefusedToo()
        Dim form = RefusedFromTheStartMenu(Of ActivateForm)("menu研究開発_prirelia_ライセンス認証_新_Click")
        Assert.Equal("prirelia", form.認証理由)
    End Sub

    <Fact>
    Public Sub ContentAddedBySerialNumberIsActivatedThroughTheServiceAndRefused()
        RefusedFromTheStartMenu(Of コンテンツ追加)("btnコンテンツを追加_Click")
    End Sub

    ''' <summary>
    ''' The start menu's handler opens a form of type T, a serial number is entered there and OK'd: the service's refusal
    ''' is shown, the program does not restart and no activation is recorded. Returns the form met.
    ''' </summary>
    Private Shared Function RefusedFromTheStartMenu(Of T As Form)(handlerName As String) As T
        LayOut()
        Dim met As T = Nothing
        Using menu As New frm_スタートメニュー(False)
            Dim shown = Boxes(Sub() Handler(menu, handlerName), Sub(f)
                                                                   ' The met guard keeps only the first form of type T,
                                                                   ' because Boxes calls this for every visible form on
                                                                   ' every tick.
                                                                   If TypeOf f IsNot T OrElse met IsNot Nothing Then Exit Sub
                                                                   met = CType(f, T)
                                                                   Member(f, "txtシリアルNO").Text = "abcde12345"
                                                                   f.BeginInvoke(Sub() ' after this tick: the refusals are answered by the next ones
                                                                                     Handler(f, "btnOK_Click")
                                                                                     ' Closing the form ends its modal loop, so the start
                                                                                     ' menu's handler returns and Boxes can finish.
                                                                                     f.Close()
                                                                                 End Sub)
                                                               End Sub)
            Assert.Contains(shown, Function(x) x.Contains("LicenceRefused"))
            ' The menu's own result must not be the restart value: a refused activation does not
            ' relaunch the program.
            Assert.NotEqual(frm_スタートメニュー.DialogResult区分.ナレロー再起動, Member(menu, "m_MyDialogResult"))
        End Using
        Assert.False(File.Exists(Path.Combine(Folder, "Act.ini")))
        Assert.NotNull(met)
        Return met
    End Function

    <Fact>
    Public Sub AnEmptyOrMalformedSerialNumberNeverReachesTheService()
        LayOut()
        Using form As New ActivateForm(True)
            ' The empty value and the hyphenated value each fail a different check of the form.
            For Each entered In {"", "ABCDE-1234"}
                Member(form, "txtシリアルNO").Text = entered
                Dim shown = Boxes(Sub() Handler(form, "btnOK_Click"))
                ' Exactly one box means only the form's message appeared and no service refusal
                ' followed.
                Assert.Equal(1, shown.Count)
                Assert.Contains(If(entered = "", "シリアルNOを入力してください", "シリアルNOが正しくありません"), shown(0))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CancellingAnActivationIsRefusedAndActIniKeepsIt()
        ' Records an activation of S01 in Act.ini first, so there is something for the cancel to
        ' remove.
        LayOut("ABCDE12345")
        Using menu As New frm_スタートメニュー(False)
            Dim shown = Boxes(Sub() Handler(menu, "menuライセンス認証取消_Click"))
            Assert.Contains(shown, Function(x) x.Contains("LicenceRefused"))
            Assert.Contains(shown, Function(x) x.Contains("ライセンス認証を取り消すことができませんでした"))
        End Using
        ' A new 認証c reads the record again; the serial is still there after the refused cancel.
        Assert.Equal("ABCDE12345", New 認証c().FindBySubjectID("S01").シリアルNO)
    End Sub

    <Fact>
    Public Sub ADirectLinkToASubjectNotActivatedOpensTheWelcome()
        LayOut()
        Dim welcome As ActivateFormWelcome = Nothing
        ' Question 1 of S01 is linked while S01 has no activation, so the welcome form opens; the
        ' callback aborts it via 中断_Click.
        Boxes(Sub() Main("1"), Sub(f)
                                   If TypeOf f Is ActivateFormWelcome Then
                                       welcome = f
                                       Handler(f, "中断_Click")
                                   End If
                               End Sub)
        Assert.NotNull(welcome)
        ' The "do not show again" box stays hidden on this path.
        Assert.False(Member(welcome, "ck表示しない").Visible)
        Assert.Equal(DialogResult.No, welcome.DialogResult)
    End Sub

    <Fact>
    Public Sub ADirectLinkToAnUnknownQuestionGivesTheCodesMessage()
        LayOut("ABCDE12345")
        ' With S01 activated, the link gets past the welcome, and question 999 is one the laid-out
        ' data does not hold.
        Dim shown = Boxes(Sub() Main("999"))
        Assert.Contains(shown, Function(x) x.Contains("この問題は存在しません"))
    End Sub

End Class
