' Windows form for editing the XML check entries of the current question, and for helper actions
' on the XML files those entries point at. The entries are kept as an array in memory and stored
' as a DataContract-serialized file for each subject and question. Load opens the working files
' through Dalrorio, lists them, reads the entries and binds them, evaluating each XPath live. New,
' delete and update each change the array, write the whole array back and rebind. Other actions
' copy a chosen file as an indented Before, Middle or After snapshot and open snapshots in an
' external diff tool.
Imports System.IO
Imports System.Text
Public Class Xml判定検査Builder
    ''' <summary>
    ''' Every add, delete and update changes this array and then saves all of it to Xml判定検査_xml, so
    ''' the file matches it after each edit. When no file exists it is a zero-length array, not
    ''' Nothing.
    ''' </summary>
    Private Property Xml判定検査 As Xml判定検査() '問題/解答用紙のXml判定検査
    'Dalrorio.問題c.現在の問題.問題IDに対するもの//Xml判定検査フォルダーにxmlで存在
    Private ReadOnly Property Xml判定検査_xml As String
        Get
            ' The folder is created on first access so serialization into it always has a
            ' directory. The name is built from the subject ID and the current question ID; for
            ' example, subject "S1" and question 12 give "<folder>\S1.12.xml".
            If Directory.Exists(Dalrorio.GetPath(DalrorioPath.Xml判定検査, "")) = False Then
                Directory.CreateDirectory(Dalrorio.GetPath(DalrorioPath.Xml判定検査, ""))
            End If
            Return Dalrorio.GetPath(DalrorioPath.Xml判定検査, "") + "\" + Dalrorio.科目.科目ID + "." + CStr(Dalrorio.問題c.現在の問題.問題ID) + ".xml"
        End Get
    End Property
    ''' <summary>
    ''' Cuts off the leading Xml判定_Directory by its length, so XmlFile must be at least that long;
    ''' for example, directory "C:\x" and file "C:\x\a\b.xml" give "\a\b.xml".
    ''' </summary>
    Private Function GetRelativePath(XmlFile As String)
        Return XmlFile.Substring(Dalrorio.Xml判定_Directory.Length, XmlFile.Length - Dalrorio.Xml判定_Directory.Length)
    End Function
    ''' <summary>
    ''' The steps run in order: files are opened before they are listed, and entries are loaded
    ''' before the entry list is bound, because binding walks Me.Xml判定検査.
    ''' </summary>
    Private Sub Xml判定検査_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Dalrorio.DalrorioIcon
        Dalrorio.Xml判定_OpenFiles()
        lvXmlFilesバインド()
        判定検査バインド()
        lvXml判定検査バインド()
    End Sub
    Private Sub lvXmlFilesバインド()
        lvXmlFiles.Items.Clear()
        ' Lists every .xml file under the directory and its subfolders. The item text is the full
        ' path, which the open, new and snapshot handlers read back through SelectedItems(0).Text.
        For Each XmlFile In Directory.GetFiles(Dalrorio.Xml判定_Directory, "*.xml", SearchOption.AllDirectories)
            Dim lvi = New ListViewItem(XmlFile)
            lvi.SubItems.Add(Path.GetFileName(XmlFile))
            lvXmlFiles.Items.Add(lvi)
        Next
    End Sub
    Private Sub 判定検査バインド()
        If File.Exists(Xml判定検査_xml) Then
            Xml判定検査 = DataContract非シリアル化(Of Xml判定検査())(Xml判定検査_xml)
        Else
            ' A zero-length array lets the binding loop and the append helper work with no null
            ' check.
            ReDim Xml判定検査(-1)
        End If
    End Sub
    'ID,XmlFile,ファイル名,Xpath,name,value,件数
    Private Sub lvXml判定検査バインド()
        ' The list is rebuilt and loses its selection, so the detail fields are cleared to match.
        lvXml判定検査.Items.Clear()
        lblID.Text = ""
        lblXmlFile.Text = ""
        txtXPath.Text = ""
        txtName.Text = ""
        txtValue.Text = ""
        For Each 判定検査 As Xml判定検査 In Me.Xml判定検査
            ' Columns are ID, full path, relative path, XPath, name, value and count. The
            ' selection handler reads indexes 0, 2, 3, 4 and 5 and the copy menu reads 2 to 5, so
            ' changing this order means changing those too.
            Dim lvi = New ListViewItem(判定検査.ID)
            lvi.SubItems.Add(判定検査.XmlFile)
            lvi.SubItems.Add(GetRelativePath(判定検査.XmlFile))
            lvi.SubItems.Add(判定検査.XPath)
            lvi.SubItems.Add(判定検査.Name)
            ' Entries with no XPath yet, such as ones just created, get empty value and count
            ' columns so each row has the same number of columns.
            If 判定検査.XPath <> "" Then
                Dim XmlElements = GetXmlElementsByXPath(判定検査.XmlFile, 判定検査.XPath)
                ' The value comes only from the first match: its InnerText when Name is empty,
                ' otherwise that attribute. The count is the total number of matches; for example,
                ' three matches with Name "id" show the first element's id and 3. No match shows
                ' "NotFound" and 0.
                If XmlElements Is Nothing OrElse XmlElements.Count = 0 Then
                    lvi.SubItems.Add("NotFound")
                    lvi.SubItems.Add(0)
                Else
                    If 判定検査.Name = "" Then
                        lvi.SubItems.Add(XmlElements(0).InnerText)
                    Else
                        lvi.SubItems.Add(XmlElements(0).GetAttribute(判定検査.Name))
                    End If
                    lvi.SubItems.Add(XmlElements.Length)
                End If
            Else
                lvi.SubItems.Add("")
                lvi.SubItems.Add("")
            End If
            lvXml判定検査.Items.Add(lvi)
        Next
    End Sub
    'XmlFile名、XPath、name属性、value属性をフィールド表示
    Private Sub lvXml判定検査_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvXml判定検査.SelectedIndexChanged
        If lvXml判定検査.SelectedItems.Count = 0 Then
            lblID.Text = ""
            lblXmlFile.Text = ""
            txtXPath.Text = ""
            txtName.Text = ""
            txtValue.Text = ""
        Else
            ' The XML file label gets the relative path from column 2, not the full path from
            ' column 1.
            lblID.Text = lvXml判定検査.SelectedItems(0).SubItems(0).Text
            lblXmlFile.Text = lvXml判定検査.SelectedItems(0).SubItems(2).Text
            txtXPath.Text = lvXml判定検査.SelectedItems(0).SubItems(3).Text
            txtName.Text = lvXml判定検査.SelectedItems(0).SubItems(4).Text
            txtValue.Text = lvXml判定検査.SelectedItems(0).SubItems(5).Text
        End If
        ' The tooltip carries the whole XPath so it can be read on hover.
        ToolTip1.SetToolTip(txtXPath, txtXPath.Text)
    End Sub
    '開く//未選択時msgbox
    Private Sub btnXmlFiles_開く_Click(sender As Object, e As EventArgs) Handles btnXmlFiles_開く.Click, lvXmlFiles.DoubleClick
        If lvXmlFiles.SelectedItems.Count = 0 Then
            MsgBox("ファイルを指定してください")
            Exit Sub
        End If
        ' The file path is wrapped in quotes so a path with spaces reaches the editor as one
        ' argument.
        Process.Start(Dalrorio.GetPath(DalrorioPath.DevelopmentFolder, "") + "\XMLEDITOR.NET\xml.exe", """" + lvXmlFiles.SelectedItems(0).Text + """")
    End Sub
    '新規//未選択時msgbox
    Private Sub btn新規_Click(sender As Object, e As EventArgs) Handles btn新規.Click, menu新規.Click
        If lvXmlFiles.SelectedItems.Count = 0 Then
            MsgBox("ファイルを指定してください")
            Exit Sub
        End If
        ' A fresh GUID becomes the ID, which delete and update use to find the entry. XPath and
        ' Name stay unset until 更新 fills them.
        Dim 判定検査 = New Xml判定検査
        判定検査.ID = Guid.NewGuid.ToString
        判定検査.XmlFile = lvXmlFiles.SelectedItems(0).Text
        配列の末尾に値を追加(Me.Xml判定検査, 判定検査)
        DataContractシリアル化(Me.Xml判定検査, Xml判定検査_xml)
        lvXml判定検査バインド()
    End Sub
    '削除//未選択時msgbox
    Private Sub btn削除_Click(sender As Object, e As EventArgs) Handles btn削除.Click, menu削除.Click
        If lvXml判定検査.SelectedItems.Count = 0 Then MsgBox("項目を指定してください") : Exit Sub
        ' Each selected row removes the array elements whose ID equals its text from column 0, so
        ' several rows can be removed together. Saving and rebinding happen once, after the loop.
        For Each imb As ListViewItem In lvXml判定検査.SelectedItems
            配列の指定要素を削除(Me.Xml判定検査, Function(x) x.ID = imb.Text)
        Next
        DataContractシリアル化(Me.Xml判定検査, Xml判定検査_xml)
        lvXml判定検査バインド()
    End Sub
    '更新//xpath入力//name
    Private Sub btn更新_Click(sender As Object, e As EventArgs) Handles btn更新.Click
        If lvXml判定検査.SelectedItems.Count = 0 Then MsgBox("項目を指定してください") : Exit Sub
        ' Only the first selected row is changed, found by ID. The new XPath and Name come from
        ' the text boxes, which the selection handler filled.
        Dim Xml判定検査 = Me.Xml判定検査.Where(Function(x) x.ID = lvXml判定検査.SelectedItems(0).Text).FirstOrDefault
        Xml判定検査.XPath = txtXPath.Text
        Xml判定検査.Name = txtName.Text
        DataContractシリアル化(Me.Xml判定検査, Xml判定検査_xml)
        lvXml判定検査バインド()
    End Sub
    Private Sub btnツール_Click(sender As Object, e As EventArgs) Handles btnツール.Click
        ' The negative height places the menu above the button.
        Contextツール.Show(btnツール, New Point(0, -Contextツール.Height))
        Contextツール.Show(btnツール, New Point(0, -Contextツール.Height))
    End Sub
    Private Sub btnツールlv_Click(sender As Object, e As EventArgs) Handles btnツールlv.Click
        Contextツールlv.Show(btnツールlv, New Point(0, -Contextツールlv.Height))
        Contextツールlv.Show(btnツールlv, New Point(0, -Contextツールlv.Height))
    End Sub
    'コピー
    Private Sub menuコピー_Click(sender As Object, e As EventArgs) Handles menuコピー.Click
        ' With nothing selected nothing is copied, and no message is shown.
        If lvXml判定検査.SelectedItems.Count = 0 Then Exit Sub
        Dim rtn = ""
        For Each lvi As ListViewItem In lvXml判定検査.SelectedItems
            If rtn <> "" Then
                rtn += vbCrLf
            End If
            ' One line per selected row, joining relative path, XPath, name and value with commas;
            ' ID and count are left out.
            rtn += lvi.SubItems(2).Text + "," + lvi.SubItems(3).Text + "," + lvi.SubItems(4).Text + "," + lvi.SubItems(5).Text
        Next
        クリップボードにコピー(rtn)
    End Sub
    Private Sub Xml判定検査Builder_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Closes the pair with Xml判定_OpenFiles, which ran on load, by having Dalrorio delete the
        ' working files.
        Dalrorio.Xml判定_DeleteFiles()
    End Sub
    Private Sub menu再読込_Click(sender As Object, e As EventArgs) Handles menu再読込.Click
        ' Reopens the files and re-evaluates each XPath against them. The entry array is not read
        ' again, because every edit has already saved it.
        Dalrorio.Xml判定_OpenFiles()
        lvXmlFilesバインド()
        lvXml判定検査バインド()
    End Sub
    'Dalrorio.AdminData()\"BeforeFile.xml"、"MiddleFile.xml"、"AfterFile.xml"
    Private ReadOnly Property BeforeFile As String
        Get
            ' Fixed snapshot targets in the AdminData folder; each save overwrites the last
            ' snapshot with the same role.
            Return Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\BeforeFile.xml"
        End Get
    End Property
    Private ReadOnly Property MiddleFile As String
        Get
            Return Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\MiddleFile.xml"
        End Get
    End Property
    Private ReadOnly Property AfterFile As String
        Get
            Return Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\AfterFile.xml"
        End Get
    End Property
    ''' <summary>
    ''' The Before, Middle and After menus share the same check and differ only in the target file.
    ''' </summary>
    Private Sub menuBeforeFileとして保存_Click(sender As Object, e As EventArgs) Handles menuBeforeFileとして保存.Click
        If lvXmlFiles.SelectedItems.Count = 0 Then
            MsgBox("ファイルを指定してください")
            Exit Sub
        End If
        Xmlファイルコピー_改行する(lvXmlFiles.SelectedItems(0).Text, BeforeFile)
    End Sub
    Private Sub menuMiddleFileとして保存_Click(sender As Object, e As EventArgs) Handles menuMiddleFileとして保存.Click
        If lvXmlFiles.SelectedItems.Count = 0 Then
            MsgBox("ファイルを指定してください")
            Exit Sub
        End If
        Xmlファイルコピー_改行する(lvXmlFiles.SelectedItems(0).Text, MiddleFile)
    End Sub
    Private Sub menuAfterFileとして保存_Click(sender As Object, e As EventArgs) Handles menuAfterFileとして保存.Click
        If lvXmlFiles.SelectedItems.Count = 0 Then
            MsgBox("ファイルを指定してください")
            Exit Sub
        End If
        Xmlファイルコピー_改行する(lvXmlFiles.SelectedItems(0).Text, AfterFile)
    End Sub
    Private Sub Xmlファイルコピー_改行する(source As String, target As String)
        Dim xDoc As Xml.XmlDocument = New Xml.XmlDocument() ' XML ドキュメント
        ' With no resolver, loading does not fetch external DTDs or entities.
        xDoc.XmlResolver = Nothing ' 外部エンティティを解決しない
        xDoc.Load(source) ' source を読み込む

        ' The file is written again with indentation so a line-based diff compares it element by
        ' element. The writer creates or overwrites the target as UTF-8.
        Dim xTw As Xml.XmlTextWriter = New Xml.XmlTextWriter(target, Encoding.UTF8) ' 書き込み先のファイル
        xTw.Formatting = Xml.Formatting.Indented ' インデントつける

        Try
            xDoc.Save(xTw) ' ドキュメントを書き込み先に書き込みます。
            xTw.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Filled from the registry at each comparison, not kept from an earlier run.
    ''' </summary>
    Private m_WinMergePath As String
    Private Sub menuWinMergeで比較_Click(sender As Object, e As EventArgs) Handles menuWinMergeで比較.Click
        'BeforeFileとAfterFileをWinMergeで比較
        If System.IO.File.Exists(BeforeFile) = False Then
            MsgBox("BeforeFileが見つかりません")
            Exit Sub
        End If
        If System.IO.File.Exists(AfterFile) = False Then
            MsgBox("AfterFileが見つかりません")
            Exit Sub
        End If
        ' Each path is quoted and the paths are separated by spaces, giving a two-file comparison.
        WinMergeで比較("""" + BeforeFile + """" + " " + """" + AfterFile + """")
    End Sub
    Private Sub menuWinMergeで比較_3Files_Click(sender As Object, e As EventArgs) Handles menuWinMergeで比較_3Files.Click
        'BeforeFileとMiddleFileとAfterFileをWinMergeで比較
        If System.IO.File.Exists(BeforeFile) = False Then
            MsgBox("BeforeFileが見つかりません")
            Exit Sub
        End If
        If System.IO.File.Exists(AfterFile) = False Then
            MsgBox("AfterFileが見つかりません")
            Exit Sub
        End If
        If System.IO.File.Exists(MiddleFile) = False Then
            MsgBox("MiddleFileが見つかりません")
            Exit Sub
        End If
        ' Same as the two-file form, with MiddleFile placed between the other two, after all three
        ' have been checked.
        WinMergeで比較("""" + BeforeFile + """" + " " + """" + MiddleFile + """" + " " + """" + AfterFile + """")
    End Sub
    Private Sub WinMergeで比較(param As String)
        ' The tool path is read from the current user's registry settings. If it is empty or the
        ' file is gone, the user is asked to pick the executable, the choice is saved, and the
        ' method calls itself to read it again and launch. Cancelling either prompt ends without
        ' launching.
        m_WinMergePath = Dalrorio.GetRegistry(サブキー区分.CurrentUser_Staff, "WinMergePath", "")
        If m_WinMergePath = "" OrElse System.IO.File.Exists(m_WinMergePath) = False Then
            If MsgBox("WinMergePathを指定してください。", vbOKCancel + vbSystemModal) <> vbOK Then
                Exit Sub
            End If
            Dim [of] = New OpenFileDialog()
            [of].InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
            [of].Filter = "EXEファイル(*.exe)|*.exe|すべてのファイル(*.*)|*.*"
            [of].FileName = "WinMergeU.exe"
            [of].FilterIndex = 1
            [of].Title = "開くファイルを選択してください"
            [of].RestoreDirectory = True
            'ファイルが存在しない場合は警告メッセージを表示する
            [of].CheckFileExists = True
            'ファイルが実際に存在するか確認する
            [of].CheckPathExists = True
            [of].Multiselect = False
            If [of].ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            Dalrorio.SetRegistry(サブキー区分.CurrentUser_Staff, "WinMergePath", [of].FileName)
            WinMergeで比較(param)
        Else
            ' The executable path is quoted so an install folder with spaces still starts
            ' correctly.
            System.Diagnostics.Process.Start("""" + m_WinMergePath + """", param)
        End If
    End Sub
End Class
