Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia

''' <summary>
''' The start menu lists the subjects of Subjects.ini with their master, choosing an exam
''' subject leads to the exam start, and the index screen refuses to start study without
''' questions. The forms' own handlers run; the binding asks the cloud-service replacement (services.sh).
''' </summary>
<Collection("ProductFolder")>
Public Class StartMenuTests

    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)

    ''' <summary>S01 installed (category with the dummy S02), X01 an installed exam, H01 neither installed nor shown.</summary>
    Private Shared Sub LayOut()
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.QuestionData)) ' an installed program has it
        File.WriteAllText(Path.Combine(Folder, "Subjects.ini"), "<DataSetSubjects>" &
            "<科目tbl><科目ID>S01</科目ID></科目tbl><科目tbl><科目ID>X01</科目ID></科目tbl></DataSetSubjects>")
        File.WriteAllText(Path.Combine(Folder, "SetupSettings.ini"), "<DataSetSetupSettings>" &
            "<科目マスター><科目ID>S01</科目ID><科目名>Windows</科目名><WindowsVersion>5</WindowsVersion></科目マスター>" &
            "<科目マスター><科目ID>S02</科目ID><科目名>Windows old</科目名><ダミーを表示する>true</ダミーを表示する></科目マスター>" &
            "<科目マスター><科目ID>X01</科目ID><科目名>Exam</科目名><試験>true</試験></科目マスター>" &
            "<科目マスター><科目ID>H01</科目ID><科目名>Hidden</科目名></科目マスター>" &
            "<科目カテゴリ><科目カテゴリ区分>0</科目カテゴリ区分><科目ID>S01,S02</科目ID><WindowsOrOffice>true</WindowsOrOffice></科目カテゴリ>" &
            "</DataSetSetupSettings>")
        Dalrorio.科目マスターc.バインド() ' bound once per program: earlier tests may have bound it already
        Dalrorio.SetRegistry(サブキー区分.CurrentUser_Dalrorio, "NotDisplayWellcomeDalrorio", True)
        Dalrorio.科目モード = 科目モード.すべて
    End Sub

    Private Shared Function StartMenu() As frm_スタートメニュー
        LayOut()
        Dim form As New frm_スタートメニュー(False)
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub StartMenuListsTheSubjectsOfSubjectsIni()
        Using form = StartMenu()
            Dim list As ListView = Member(form, "myListView")
            Assert.Equal({"S01", "X01"}, list.Items.Cast(Of ListViewItem).Select(Function(x) x.Text).OrderBy(Function(x) x).ToArray)
            Assert.Equal("Windows入門編", list.Items(0).Group.Header)
            Assert.True(list.ShowGroups) ' one group per category, as the index screen shows its learning fields
        End Using
    End Sub

    <Fact>
    Public Sub AnExamSubjectGoesToTheExamStart()
        Using form = StartMenu()
            Dim list As ListView = Member(form, "myListView")
            list.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "X01").Selected = True
            Handler(form, "btn次へ_Click")
            Assert.Equal(frm_スタートメニュー.DialogResult区分.OK, form.GetType.GetField("m_MyDialogResult", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form))
            Dalrorio.科目初期設定(list.SelectedItems(0).Text)
            Assert.True(Dalrorio.科目マスター.試験)
        End Using
    End Sub

    <Fact>
    Public Sub StudyDoesNotStartWithoutQuestions()
        StartMenu().Close()
        Dalrorio.科目初期設定("S01")
        ' The refusal's message box (its caption is the message) is read and closed as soon as it opens.
        Dim shown As String = Nothing
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name.Contains("MessageBox")).ToList.ForEach(Sub(f)
                                                                                                                                     shown = f.Text
                                                                                                                                     f.Close()
                                                                                                                                 End Sub)
        t.Start()
        Using index As New frm_Index With {.問題より遷移 = True}
            index.Show()
            Handler(index, "btn学習開始_Click")
            Assert.Equal(DialogResult.None, index.DialogResult)
            Assert.Equal(CommonCode.GetResourceString("r161116132412428", "IxleTia.LocalizeResourceString"), shown)
        End Using
        t.Stop()
    End Sub

End Class
