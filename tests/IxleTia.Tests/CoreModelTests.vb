Imports System.Data
Imports IxleTia

' The tests share the program's Shared state (current subject, forms on one UI thread): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The rules of the core model: installed subjects from Subjects.ini with the subject
''' master, question lookup by ID, mastery up and down, the learning record's columns.
''' Subjects.ini and SetupSettings.ini are read from the program folder (the runner's folder here),
''' so the class runs in the "ProductFolder" collection with other tests that write there.
''' </summary>
<Collection("ProductFolder")>
Public Class CoreModelTests

    Private Shared ReadOnly Folder As String = Dalrorio.GetPath(DalrorioPath.ProductFolder)

    Private Shared Sub Write(name As String, xml As String)
        File.WriteAllText(Path.Combine(Folder, name), xml)
    End Sub

    Private Shared Function TempDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "core" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>A subject with questions 1-3: 3 is listed first (表示順 1), 2 is not set (出題しない).</summary>
    Private Shared Function Subject(dir As String) As 科目
        Dim k As New 科目("T01")
        Dim q As New DalrorioCloudService.QuestionData With {
            .問題 = {New DalrorioCloudService.問題 With {.科目ID = "T01", .問題ID = 1, .問題文 = "one", .表示順 = 2},
                    New DalrorioCloudService.問題 With {.科目ID = "T01", .問題ID = 2, .問題文 = "two", .表示順 = 3, .出題しない = True},
                    New DalrorioCloudService.問題 With {.科目ID = "T01", .問題ID = 3, .問題文 = "three", .表示順 = 1}},
            .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        k.DalrorioCloudQuestionData = q
        k.習熟度c.データバインド(dir, "T01.MasterLevel.xml")
        k.ふせんc.データバインド(dir, "T01.Flag.xml")
        k.コメントc.データバインド(dir, "T01.Comment.xml")
        Return k
    End Function

    <Fact>
    Public Sub SubjectsComeFromSubjectsIniWithTheirMasterAndStatus()
        Write("Subjects.ini", "<DataSetSubjects><科目tbl><科目ID>W10</科目ID><クラウド>false</クラウド></科目tbl>" &
              "<科目tbl><科目ID>C01</科目ID><クラウド>true</クラウド></科目tbl></DataSetSubjects>")
        Write("SetupSettings.ini", "<DataSetSetupSettings>" &
              "<科目マスター><科目ID>W10</科目ID><科目名>Windows 10</科目名><試験>false</試験><WindowsVersion>5</WindowsVersion></科目マスター>" &
              "<科目マスター><科目ID>C01</科目ID><科目名>Cloud exam</科目名><試験>true</試験></科目マスター>" &
              "<科目マスター><科目ID>D01</科目ID><科目名>Not installed</科目名><ダミーを表示する>true</ダミーを表示する></科目マスター>" &
              "</DataSetSetupSettings>")
        Try
            Dalrorio.科目c.バインド()
            Assert.Equal({"W10", "C01"}, Dalrorio.科目c.Select(Function(x) x.科目ID).ToArray)
            Assert.Equal({"W10"}, Dalrorio.科目c.科目ID_クラウドを除く)

            Dim m As New 科目マスターc
            m.バインド()
            Assert.Equal("Windows 10", m.FindBy科目ID("W10").科目名)
            Assert.True(m.FindBy科目ID("C01").試験)
            Assert.Equal(科目ステータス区分.インストール済, m.FindBy科目ID("W10").科目ステータス区分)
            Assert.Equal(科目ステータス区分.ダミー科目, m.FindBy科目ID("D01").科目ステータス区分)
            Assert.Equal(2, m.未認証済科目数)
        Finally
            File.Delete(Path.Combine(Folder, "Subjects.ini"))
            File.Delete(Path.Combine(Folder, "SetupSettings.ini"))
        End Try
    End Sub

    <Fact>
    Public Sub QuestionsAreFoundByIDAndListedInDisplayOrder()
        Dim k = Subject(TempDir)
        Assert.Equal({3, 1, 2}, k.問題ALLc.Select(Function(x) x.問題ID).ToArray)
        Assert.Equal("two", k.問題ALLc.FindBy問題ID(2).問題文)
        Assert.Null(k.問題ALLc.FindBy問題ID(9))

        k.問題c.Build(学習モード区分.標準モード)
        Assert.Equal({3, 1}, k.問題c.Select(Function(x) x.問題ID).ToArray)
        k.学習.学習開始(1)
        Assert.Equal(1, k.問題c.現在の問題.問題ID)
        k.学習.学習開始(-1)
        Assert.Equal(3, k.問題c.現在の問題.問題ID)
    End Sub

    <Fact>
    Public Sub MasteryGoesUpToAAndDownToCAndIsKept()
        Dim dir = TempDir()
        Dim k = Subject(dir)
        Dim levels As New List(Of String)
        For Each up In {True, True, True, False, False, False}
            If up Then k.習熟度c.習熟度アップ(1) Else k.習熟度c.習熟度ダウン(1)
            levels.Add(k.習熟度c.Get習熟度(1))
        Next
        Assert.Equal({"B", "A", "A", "B", "C", "C"}, levels)

        k.習熟度c.習熟度アップ(1)
        k.問題c.Build(学習モード区分.クリアモード)
        Assert.Equal({3, 1}, k.問題c.Select(Function(x) x.問題ID).ToArray)
        k.習熟度c.習熟度アップ(1)
        Assert.Equal("A", Subject(dir).習熟度c.Get習熟度(1))
        k.問題c.Build(学習モード区分.クリアモード)
        Assert.Equal({3}, k.問題c.Select(Function(x) x.問題ID).ToArray)
        Assert.Equal(1, k.問題ALLc.習熟度構成.習熟度A)
    End Sub

    <Fact>
    Public Sub LearningRecordKeepsItsMasteryCounts()
        Dim dir = TempDir()
        Dim r As New LearningRecord(New 科目("T01"))
        r.データバインド(dir, "T01.LearningRecord.xml")
        r.習熟度A = 3
        r.習熟度B = 2
        r.問題数 = 10
        r.更新()

        Dim again As New LearningRecord(New 科目("T01"))
        again.データバインド(dir, "T01.LearningRecord.xml")
        Assert.Equal(3, again.習熟度A)
        Assert.Equal(2, again.習熟度B)
        Assert.Equal(10, again.問題数)
    End Sub

    ''' <summary>XML非シリアル化 reads what it can't type (a root other than anyType, as XMLシリアル化 writes) as Nothing.</summary>
    <Fact>
    Public Sub XML非シリアル化は型の分からないXMLをNothingとして返す()
        Dim f = Path.Combine(TempDir(), "値.xml")
        CommonCode.XMLシリアル化("値", f)
        Assert.Null(CommonCode.XML非シリアル化(f))
    End Sub

End Class
