Imports IxleTia

''' <summary>
''' The checks a question's criteria name are made by Office構造's factories (QuestionPracticeTests
''' judges the package's questions through the question screen).
''' </summary>
<Collection("ProductFolder")>
Public Class OfficeJudgingTests

    <Fact>
    Public Sub ChecksAreMadeByClassNameOrByTheirIDAndListedFromTheListClass()
        Dim w As New Word構造
        Assert.IsType(Of Word基準.図形Shapes_数)(w.Office基準Factory("図形Shapes_数"))
        ' The ID differs from the class name, so this lookup goes by the check's ID rather than by
        ' its class.
        Assert.IsType(Of Word基準.XML全文判定_文字列スペース区切り_Like)(w.Office基準Factory("XML判定_文字列スペース区切り_Like"))
        ' An unknown name gives Nothing rather than an exception.
        Assert.Null(w.Office基準Factory("無い基準"))
        Assert.Contains("図形Shapes_数", w.Office基準リスト.Cast(Of String))
        Assert.Equal({"画像", "フォルダ"}, New Excel構造().Office設定リスト.Cast(Of String)) ' Excel設定リスト's 上書き保存 has no class
        Assert.IsType(Of PowerPoint設定.Excel起動)(New PowerPoint構造().Office設定Factory("Excel起動"))
    End Sub

    <Fact>
    Public Sub AFieldIsThePrimaryKeyOnlyWhenTheTablesPrimaryIndexHoldsIt()
        ' Each Access test quits the application in Finally, so no Access instance outlives the
        ' test.
        Dim app As New Microsoft.Office.Interop.Access.Application
        Try
            app.OpenCurrentDatabase("主キー.accdb")
            Dim t = app.CurrentDb.CreateTableDef("会員")
            t.Fields.Append(t.CreateField("ID"))
            app.CurrentDb.TableDefs.Append(t)
            Dim a As New Access構造 With {.App = app}
            Dim 主キー = a.Office基準Factory("テーブル_フィールド_主キー")
            Assert.False(主キー.判定("会員,ID")) ' the table has no primary key
            ' The index is added after the first check, so the same check object passes once the
            ' primary index holds ID: the check reads the table at call time.
            Dim index = t.CreateIndex("PrimaryKey")
            index.Primary = True
            index.Fields.Append(index.CreateField("ID"))
            t.Indexes.Append(index)
            Assert.True(主キー.判定("会員,ID"))
        Finally
            app.Quit()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingAllDatabaseObjectsClosesEveryOpenFormAndReport()
        Dim app As New Microsoft.Office.Interop.Access.Application
        Try
            app.OpenCurrentDatabase("閉じる.accdb")
            ' Two forms and two reports are left open.
            app.CreateForm() : app.CreateForm() : app.CreateReport() : app.CreateReport()
            ' Call is needed because a Visual Basic statement cannot begin with New.
            Call New Access操作(New Access構造 With {.App = app}).すべてのデータベースオブジェクトを閉じる(Microsoft.Office.Interop.Access.AcCloseSave.acSaveNo)
            Assert.Equal({0, 0}, {app.Forms.Count, app.Reports.Count})
        Finally
            app.Quit()
        End Try
    End Sub

    <Fact>
    Public Sub TheTabCycleOfAClosedFormIsJudgedFromTheForm()
        Dim app As New Microsoft.Office.Interop.Access.Application
        Try
            app.OpenCurrentDatabase("タブ.accdb")
            ' The first form created is named Form1, the name the next line closes it by.
            app.CreateForm().Cycle = 1
            app.DoCmd.Close(Microsoft.Office.Interop.Access.AcObjectType.acForm, "Form1")
            ' Sets the shared Office構造 and the private m_アプリケーション区分 to Access, so Dalrorio.App構造
            ' routes the check to the Access structure.
            Dalrorio.App構造.Office構造 = New Access構造 With {.App = app}
            GetType(App構造).GetField("m_アプリケーション区分", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).SetValue(Nothing, アプリケーション区分.Access)
            ' The argument gives the expected Cycle value and the form's name; the form is closed
            ' at this point.
            Assert.True(Dalrorio.App構造.Office構造.Office基準Factory("フォーム_Tabキー移動").判定("1,Form1"))
        Finally
            app.Quit()
        End Try
    End Sub

    ''' <summary>
    ''' Sheet 1 is protected with abc (SHA-512, 1000 rounds), sheet 2 with abc (Excel's 16-bit hash),
    ''' sheet 3 without a password.
    ''' </summary>
    <Fact>
    Public Sub TheSheetPasswordCheckPassesOnlyForTheSheetsPassword()
        ' Builds a minimal worksheet whose sheetProtection element carries the given attributes.
        Dim シート = Function(保護 As String) "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData/><sheetProtection " & 保護 & " sheet=""1""/></worksheet>"
        Dim app As New Microsoft.Office.Interop.Excel.Application
        app.Workbooks.Open(既定のフォルダのOfficeファイル("保護.xlsx",
            ("xl/worksheets/sheet1.xml", シート("algorithmName=""SHA-512"" hashValue=""OPa8sXZF6LVuWBPSlol1v+64JJxhJco4vkxXazTrgLgz8shMj+jAAf1ELJA9MTxQR78ZOxIE9umdrKJwEZ50mA=="" saltValue=""AAECAwQFBgcICQoLDA0ODw=="" spinCount=""1000""")),
            ("xl/worksheets/sheet2.xml", シート("password=""CC1A""")),
            ("xl/worksheets/sheet3.xml", シート(""))))
        Dim 基準 = New Excel構造 With {.App = app}.Office基準Factory("シートの保護_パスワード")
        ' Each argument is a password and a sheet number: only the right password on a protected
        ' sheet passes, and the unprotected sheet 3 fails even for abc.
        Assert.Equal({True, False, True, False, False}, {"abc,1", "xyz,1", "abc,2", "xyz,2", "abc,3"}.Select(Function(x) 基準.判定(x)))
    End Sub

    <Fact>
    Public Sub TheFullTextCheckShowsTheTextItJudges()
        Dim app As New Microsoft.Office.Interop.Word.Application
        app.Documents.Open(既定のフォルダのOfficeファイル("全文.docx",
            ("word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>Dalrorio</w:t></w:r></w:p></w:body></w:document>")))
        Dim 基準 = New Word構造 With {.App = app}.Office基準Factory("XML判定_文字列スペース区切り_Like")
        ' The argument is the part's path inside the package and a Like pattern matched against
        ' that part's text.
        Assert.True(基準.判定("\word\document.xml,*<w:t>Dalrorio</w:t>*"))
        ' 判定検査 returns the text the check judged, here the document part's XML.
        Assert.EndsWith("<w:t>Dalrorio</w:t></w:r></w:p></w:body></w:document>", 基準.判定検査("\word\document.xml,*<w:t>Dalrorio</w:t>*"))
    End Sub

    ''' <summary>An Office file (a zip of the given parts) in the default folder, where the checks save and unpack it.</summary>
    Private Shared Function 既定のフォルダのOfficeファイル(名前 As String, ParamArray 部分 As (名前 As String, 内容 As String)()) As String
        Dim ファイル = Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & 名前
        Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, ""))
        ' Each part is added as a zip entry from its string content, then the zip is saved under
        ' the given name.
        Using z As New Ionic.Zip.ZipFile
            For Each p In 部分
                z.AddEntry(p.名前, p.内容)
            Next
            z.Save(ファイル)
        End Using
        Return ファイル
    End Function

End Class
