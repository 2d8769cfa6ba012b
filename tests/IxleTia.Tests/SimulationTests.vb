Imports System.Reflection
Imports System.Windows.Forms
Imports IxleTia
Imports Xunit

''' <summary>
''' App構造 builds a simulation question's form from its Simulation基準ID; presses on the areas of the question's
''' 問題エリア data move through the slides, and 判定 names the steps not done.
''' </summary>
<Collection("ProductFolder")>
Public Class SimulationTests

    ''' <summary>Makes S01 the current subject with question 1 = ID; エリア: "slide,name,x,y,w,h".</summary>
    Private Shared Function Start(ID As String, スライド数 As Integer, ParamArray エリア() As String) As Simulation基準
        Dim dir = Path.Combine(Path.GetTempPath(), "sim" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dim k = Dalrorio.科目c.FindBy科目ID("S01")
        If k Is Nothing Then k = Dalrorio.科目c.Add("S01")
        k.DalrorioCloudQuestionData = New DalrorioCloudService.QuestionData With {
            .問題 = {New DalrorioCloudService.問題 With {.科目ID = "S01", .問題ID = 1, .問題文 = "sim", .表示順 = 1,
                                                         .アプリケーション区分 = アプリケーション区分.シミュレーション, .Simulation基準ID = ID}},
            .問題スライド = Enumerable.Range(0, スライド数).Select(Function(i) New DalrorioCloudService.問題スライド With {.科目ID = "S01", .問題ID = 1, .問題スライドID = i}).ToArray,
            .問題エリア = エリア.Select(Function(a) a.Split({","c}, 3)).Select(Function(a) New DalrorioCloudService.問題エリア With {
                .科目ID = "S01", .問題ID = 1, .問題スライドID = CInt(a(0)), .問題エリアID = a(1), .エリア = a(2)}).ToArray,
            .学習分野 = {}, .関連問題 = {}, .評価スキル = {}}
        k.習熟度c.データバインド(dir, "S01.MasterLevel.xml")
        k.ふせんc.データバインド(dir, "S01.Flag.xml")
        k.コメントc.データバインド(dir, "S01.Comment.xml")
        Dalrorio.科目c.SetCurrent("S01")
        k.問題c.Build(学習モード区分.標準モード)
        k.学習.学習開始(1)
        Dalrorio.App構造.App構造ビルド(問題の設定区分.最初の問題の設定)
        Return Dalrorio.App構造.Simulation構造.Simulation基準
    End Function

    ''' <summary>x, y on the slide as captured; the form shows it scaled by App倍率. 回数 2 is a double-click's second press.</summary>
    Private Shared Sub Press(f As Simulation基準, x As Integer, y As Integer, Optional 右 As Boolean = False, Optional 回数 As Integer = 1)
        Dim e As New MouseEventArgs(If(右, MouseButtons.Right, MouseButtons.Left), 回数, CInt(x * Dalrorio.App倍率), CInt(y * Dalrorio.App倍率), 0)
        For Each n In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(Control).GetMethod(n, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(スライド画像(f), {e})
        Next
    End Sub

    ''' <summary>The slide's picture box (Friend in the program).</summary>
    Private Shared Function スライド画像(f As Simulation基準) As Control
        Return f.Controls.Find("MainPictureBox", True).Single()
    End Function

    Private Shared Function スライドID(f As Simulation基準) As Integer
        Return f.ステージ.スライドc.Currentスライド.スライドID
    End Function

    <Fact>
    Public Sub StartingExcelThroughTheStartMenuPassesAndAMissedStepIsNamed()
        Dim f = Start("Excel2007.Excel起動", 5, "0,スタート,0,580,50,28", "1,すべてのプログラム,10,500,150,20",
                      "2,Office,200,400,100,20", "3,Excel,300,420,100,20", "4,閉じる,990,0,26,20")
        Try
            Assert.True(f.Visible)
            Dalrorio.問題c.現在の問題.判定()
            Assert.False(Dalrorio.問題c.現在の問題.正誤)
            Assert.Equal("Excelの起動", Dalrorio.問題c.現在の問題.判定コメント)

            Press(f, 20, 590)
            Assert.Equal(1, スライドID(f))
            ' Slide 1 moves on hover only.
            GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(スライド画像(f), {New MouseEventArgs(MouseButtons.None, 0, CInt(50 * Dalrorio.App倍率), CInt(505 * Dalrorio.App倍率), 0)})
            Press(f, 250, 405)
            Press(f, 350, 425)
            Assert.Equal(4, スライドID(f))
            Dalrorio.問題c.現在の問題.判定()
            Assert.True(Dalrorio.問題c.現在の問題.正誤)
        Finally
            f.終了()
        End Try
    End Sub

    ''' <summary>Every catalogue name that has a class builds its form (designer, .resx, slides) during a question.</summary>
    <Fact>
    Public Sub EveryCatalogueSimulationWithAClassIsBuiltWithItsSlides()
        Start("Excel2007.Excel起動", 1).終了()
        Dim 構造 = Dalrorio.App構造.Simulation構造
        Dim failures As New List(Of String), built = 0
        For Each id As String In 構造.Simulation基準リスト
            Dim f As Simulation基準
            Try
                f = 構造.Simulation基準Factory(id)
            Catch ex As Exception
                failures.Add(id & ": " & If(ex.InnerException, ex).Message)
                Continue For
            End Try
            If f Is Nothing Then Continue For
            built += 1
            If f.ステージ.スライドc.Count = 0 Then failures.Add(id & ": no slides")
            f.Dispose()
        Next
        Assert.True(failures.Count = 0, String.Join(vbLf, failures))
        Assert.Equal(277, built)
    End Sub

    ''' <summary>Windows10's MouseClick path: a right press opens the tile menu, a left one does not; an excluded area is no hit.</summary>
    <Fact>
    Public Sub RightClickOpensTheTileMenuAndExcludedAreasAreNoHit()
        Dim f = Start("Windows10.タイルの削除", 5, "0,スタートボタン,0,580,40,28", "1,タイル,100,100,100,100",
                      "2,スタート画面からピン留めを外す,120,210,150,20", "3,エリア外,0,0,1016,608", "3,対象外,100,100,300,300")
        Try
            Press(f, 10, 590)
            Press(f, 150, 150)
            Assert.Equal(1, スライドID(f))
            Press(f, 150, 150, True)
            Assert.Equal(2, スライドID(f))
            Press(f, 130, 215)
            Assert.Equal(3, スライドID(f))
            Press(f, 150, 150)
            Assert.Equal(3, スライドID(f))
            Press(f, 600, 500)
            Assert.Equal(4, スライドID(f))
            Assert.Equal("", f.判定(""))
        Finally
            f.終了()
        End Try
    End Sub

    ''' <summary>A double-click on a template: its first press opens slide 5, its second press creates the template.</summary>
    <Fact>
    Public Sub DoubleClickOnATemplateCreatesIt()
        Dim f = Start("PowerPoint2016.オンラインテンプレート", 7, "0,ファイル,0,0,50,20", "1,ホーム,0,30,50,20", "1,新規,0,60,50,20",
                      "2,ホーム,0,30,50,20", "2,検索,300,10,50,20", "2,分類,300,100,100,20", "3,ホーム,0,30,50,20",
                      "3,カテゴリ,300,200,100,50", "4,ホーム,0,30,50,20", "4,テンプレート,300,300,100,80", "5,作成,600,400,80,30")
        Try
            Press(f, 10, 10)
            Press(f, 10, 70)
            Press(f, 310, 110)
            Press(f, 310, 210)
            Assert.Equal(4, スライドID(f))
            Press(f, 320, 320)
            Press(f, 320, 320, 回数:=2)
            Assert.Equal(6, スライドID(f))
            Assert.Equal("", f.判定(""))
        Finally
            f.終了()
        End Try
    End Sub

    ''' <summary>検索 with a keyword that does not match stays on the search slide; the matching one opens the results.</summary>
    <Fact>
    Public Sub SearchingOnlinePicturesNeedsTheKeyword()
        Dim f = Start("PowerPoint2013.オンライン画像", 8, "0,スライド,0,0,50,20", "1,スライド,0,0,50,20", "1,挿入,100,0,50,20",
                      "2,オンライン画像,200,50,80,40", "3,検索,500,100,40,20", "4,画像1,100,200,80,60", "5,挿入,600,500,60,20",
                      "6,選択解除,0,0,50,20")
        Try
            f.Setup("猫,1,2,3,4,5,6,7,8,9,10,11,12")
            Press(f, 10, 10)
            Press(f, 110, 10)
            Press(f, 210, 60)
            Assert.Equal(3, スライドID(f))
            Member(Of TextBox)(f, "キーワード").Text = "犬"
            Press(f, 510, 110)
            Assert.Equal(3, スライドID(f))
            Member(Of TextBox)(f, "キーワード").Text = "猫"
            Press(f, 510, 110)
            Assert.Equal(4, スライドID(f))
        Finally
            f.終了()
        End Try
    End Sub

    ''' <summary>A word that arrives in one change (fewer changes than its letters) is reported as not converted at once, not thrown.</summary>
    <Fact>
    Public Sub AWordEnteredInOneChangeIsReportedAsNotConvertedAtOnce()
        Dim f = Start("Windows11.単語の登録", 1)
        Try
            Member(Of TextBox)(f, "txt単語の登録").Text = "ABC"
            Assert.Equal("一発で変換されていません", f.判定("ABC"))
        Finally
            f.終了()
        End Try
    End Sub

    ''' <summary>Word 2013's online pictures: a double-click on 画像1 (its first press selects it, slide 4) inserts it.</summary>
    <Fact>
    Public Sub DoubleClickingThePictureInsertsIt()
        Dim f = Start("Word2013.オンライン画像", 6, "0,挿入,10,10,40,20", "1,オンライン画像,60,10,80,20", "2,検索,700,100,30,20",
                      "3,画像1,100,100,80,80", "4,挿入,800,500,60,20")
        Try
            Press(f, 20, 15)
            Press(f, 70, 15)
            Press(f, 710, 105)
            Assert.Equal(3, スライドID(f))
            Press(f, 120, 120)
            Assert.Equal(4, スライドID(f))
            Press(f, 120, 120, 回数:=2)
            Assert.Equal(5, スライドID(f))
            ' The caret was never placed, so only the position step is left.
            Assert.Equal("オンライン画像の位置", f.判定(""))
        Finally
            f.終了()
        End Try
    End Sub

End Class
