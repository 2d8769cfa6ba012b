' Handles the log and filter side of the CAT log analysis form: it attaches questionnaire answers
' to CAT logs, checks and applies the filter settings chosen in the form, and saves and restores
' those settings as DataContract XML under AdminData\CATLog. フィルタを適用する checks the controls, saves
' the settings (which rebuilds the フィルタ条件 dictionary), copies the full log array, drops excluded
' schools, and passes the rest to the shared filter function before rebinding the list view. The
' shared function reads only its dictionary argument, so it depends on the key names written by
' フィルタ条件_バインド. Loading sets each control from the saved file or from a default value.
Imports System.Web
Imports Ionic.Zip
Imports System.Security.Cryptography
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D

Partial Public Class CATログ分析ツール
    Inherits System.Windows.Forms.Form

#Region "Proeprty"
    Public ReadOnly Property ローカルファイルパス As String
        Get
            ' The same folder expression is repeated in every save and load method below, so a
            ' change to the location has to be made in all of them.
            Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
            Dalrorio.GetDirectory(フォルダ)
            Return フォルダ + "\" + ローカルファイル名
        End Get
    End Property

    Private Property 研究協力者かどうか As Boolean

    Public ReadOnly Property CAT詳細ログ有効 As Boolean
        Get
            ' By De Morgan's law this is true when Invoker is Nothing, Invoker is 研究開発_スクール,
            ' 研究協力者かどうか is set, or Dalrorio.スタッフ専用 is set.
            Return Not (Invoker <> Nothing AndAlso Invoker <> CATManager.Invoker区分.研究開発_スクール AndAlso Not 研究協力者かどうか) OrElse Dalrorio.スタッフ専用
        End Get
    End Property

    Private Property 期間指定済 As Boolean

#End Region
#Region "アンケート紐付け"
    ''' <summary>
    ''' Each log is matched to a questionnaire through its user identifier, and the questionnaire's
    ''' fields are written onto that log object. Logs with no matching questionnaire keep whatever
    ''' values they already had.
    ''' </summary>
    Public Sub アンケート処理(ByRef logs As psService.CATログ(), questions As psService.アンケート(), Optional wf As WaitingForm = Nothing)

        Dim i = 0

        For Each 処理したいCATログ In logs
            i += 1
            If wf IsNot Nothing Then
                wf.msg.Text = $"アンケートを処理しています{vbCrLf}{i}/{CATログModel.CATログc.Count()}"
                wf.Refresh()
            End If
            Dim utid = psService.利用者識別子.Get利用者識別子FromCATログ(処理したいCATログ)
            ' If several questionnaires match the same user, the one latest in the questions array
            ' wins.
            Dim アンケート = questions.Where(Function(x) x.Is利用者識別子(utid)).LastOrDefault
            If アンケート IsNot Nothing Then
                処理したいCATログ.アンケートID = アンケート.アンケートID
                処理したいCATログ.アンケート区分 = アンケート.アンケート区分
                処理したいCATログ.アンケートDic = DataContract非シリアル化FromString(Of Dictionary(Of String, String))(アンケート.アンケートデータ)

                処理したいCATログ.氏名 = GetItemFromDictionary(処理したいCATログ.アンケートDic, "氏名", "")
                処理したいCATログ.ハンドルネーム = GetItemFromDictionary(処理したいCATログ.アンケートDic, "ハンドルネーム", "")

                ' Only Univcoop logs get aggregation units: unit 1 is the federation of the named
                ' co-op and unit 2 is the co-op name. If the name is not in the list, unit 1 is
                ' blank but unit 2 still holds the name.
                If 処理したいCATログ.スクール区分 = "Univcoop" Then
                    Dim 大学生協 = GetItemFromDictionary(処理したいCATログ.アンケートDic, "大学生協", "")
                    Dim 大学生協リスト = Dalrorio.CATManager.大学生協リスト.Where(Function(x) x.大学生協 = 大学生協).FirstOrDefault
                    If 大学生協リスト Is Nothing Then
                        処理したいCATログ.集計単位1 = ""

                    Else
                        処理したいCATログ.集計単位1 = Dalrorio.CATManager.大学生協リスト.Where(Function(x) x.大学生協 = 大学生協).First.事業連合

                    End If
                    処理したいCATログ.集計単位2 = 大学生協
                Else
                    処理したいCATログ.集計単位1 = ""
                    処理したいCATログ.集計単位2 = ""
                End If


                処理したいCATログ.学年 = GetItemFromDictionary(処理したいCATログ.アンケートDic, "学年", "")

            End If
        Next

    End Sub
#End Region

#Region "フィルタ"

    ''' <summary>
    ''' Each check shows a message and returns before any settings are saved or any logs change.
    ''' </summary>
    Public Sub フィルタを適用する()
        Dim s As String = CommonCode.グループボックス選択項目取得(gpフィルタ条件_利用者毎にログを抽出する)
        If ckフィルタ条件_利用者毎にログを抽出する.Checked AndAlso s = "" Then
            MsgBox("利用者毎にログを抽出する方法を指定してください")
            Exit Sub
        End If

        If ckフィルタ条件_学年を指定する.Checked AndAlso ckListフィルタ条件_学年を指定する.CheckedItems.Count = 0 Then
            MsgBox("学年を指定してください")
            Exit Sub
        End If

        If ckフィルタ条件_対象外のスクールを指定する.Checked AndAlso txtフィルタ条件_対象外のスクールを指定する.Text = "" Then
            MsgBox("対象外のスクールを指定してください")
            Exit Sub
        End If

        ' The shared filter later runs CInt on this value, so it must be numeric here.
        If ckフィルタ条件_実施時間が短いログを含めない.Checked AndAlso Not IsNumeric(cmbフィルタ条件_実施時間が短いログを含めない.SelectedItem) Then
            MsgBox("実施時間が短いログを含めないが不適切です")
            Exit Sub
        End If

        If (CATログModel.CATログc Is Nothing OrElse CATログModel.CATログc.Count() = 0) Then
            MsgBox("CATログがないためフィルタを適用できません")
            Exit Sub
        End If

        フィルタ条件を保存()

        Dim wf = New WaitingForm("フィルタを適用しています：")
        wf.Show()
        wf.Refresh()
        ' ToArray makes a new array, so the later reassignments never change CATログc itself. The
        ' log objects are still shared between the two arrays.
        CATログModel.CATログc_フィルタ適用 = CATログModel.CATログc.ToArray

        If ckフィルタ条件_対象外のスクールを指定する.Checked Then
            ' School exclusion is not stored in the settings dictionary, so only this method
            ' applies it. Entries are not trimmed: with "A, B" the second ID to match is " B".
            CATログModel.CATログc_フィルタ適用 = CATログModel.CATログc_フィルタ適用.Where(Function(x) Not txtフィルタ条件_対象外のスクールを指定する.Text.Split(",").Contains(x.スクールID)).ToArray
        End If

        フィルタ条件_バインド()
        ' The dictionary is rebuilt before the call so it matches the controls as they are now.
        CATログModel.CATログc_フィルタ適用 = フィルタを適用する_共有メソッド(CATログModel.CATログc_フィルタ適用, フィルタ条件)

        lvCATログ_バインド()

        ローカルファイルに保存が必要 = True
        wf.Close()
    End Sub

    ''' <summary>
    ''' Every Boolean key must be in filters. A missing key makes the Dictionary indexer throw. The
    ''' filters run in a fixed order, so the per-user pick only sees logs that survived the earlier
    ''' filters, and the corporation exclusion runs after it.
    ''' </summary>
    Public Shared Function フィルタを適用する_共有メソッド(logsBefore As psService.CATログ(), filters As Dictionary(Of String, String)) As psService.CATログ()
        Dim x = filters

        Dim logs = logsBefore
        Dim s As String

        s = "ckフィルタ条件_中断したログを含めない"
        If Boolean.Parse(x(s)) Then
            logs = logs.Where(Function(y) y.試験終了区分 <> "中断").ToArray
        End If

        s = "ckフィルタ条件_対象外を含めない"
        If Boolean.Parse(x(s)) Then
            logs = logs.Where(Function(y) Not y.対象外).ToArray
        End If

        s = "ckフィルタ条件_実施時間が短いログを含めない"
        If Boolean.Parse(x(s)) Then
            ' Only CAT_利用者 rows are tested for duration, and other rows always pass. With a
            ' threshold of "10", a 10-second log is dropped and an 11-second log is kept.
            logs = logs.Where(Function(y) y.利用者識別区分 <> psService.自動採番クラス.利用者識別区分.CAT_利用者 OrElse y.試験実施時間_秒 > CInt(x("cmb実施時間が短いログを含めない2"))).ToArray
        End If

        s = "ckフィルタ条件_学年を指定する"
        If Boolean.Parse(x(s)) Then
            ' A log passes only if its grade is non-null and exactly equals one entry of the
            ' comma-joined list.
            logs = logs.Where(Function(y) y.学年 IsNot Nothing AndAlso x("ckListフィルタ条件_学年を指定する").Split(",").Contains(y.学年)).ToArray
        End If


        s = "ckフィルタ条件_期間を指定する"
        If Boolean.Parse(x(s)) Then
            Dim 期間 = x("フィルタ条件_期間")
            If 期間 <> "" Then
                ' The period string is split on the full-width "～" into a start and an end, and
                ' both bounds are inclusive.
                Dim 開始 = Date.Parse(期間.Split("～")(0))
                Dim 終了 = Date.Parse(期間.Split("～")(1))
                logs = logs.Where(Function(y) 開始 <= y.試験開始時間 AndAlso y.試験開始時間 <= 終了).ToArray
            End If
        End If


        s = "ckフィルタ条件_利用者毎にログを抽出する"
        If Boolean.Parse(x(s)) Then
            Dim 抽出したログ As New List(Of psService.CATログ)

            Select Case x("gpフィルタ条件_利用者毎にログを抽出する")
                Case "rbフィルタ条件_最初に実施した試験"
                    ' The anonymous type uses Key fields, so groups compare by all five values.
                    ' First and last follow the incoming array order, because nothing here sorts
                    ' by time.
                    For Each grp In logs.GroupBy(Function(y) New With {Key y.Office区分, Key y.利用者識別区分, Key y.スクールID, Key y.利用者ID, Key y.DalrorioUniqueKey})
                        Dim log = grp.FirstOrDefault()
                        抽出したログ.Add(log)
                    Next
                Case "rbフィルタ条件_最後に実施した試験"
                    For Each grp In logs.GroupBy(Function(y) New With {Key y.Office区分, Key y.利用者識別区分, Key y.スクールID, Key y.利用者ID, Key y.DalrorioUniqueKey})
                        Dim log = grp.LastOrDefault()
                        抽出したログ.Add(log)
                    Next
                Case "rbフィルタ条件_偏差値が最も高いログ"
                    For Each grp In logs.GroupBy(Function(y) New With {Key y.Office区分, Key y.利用者識別区分, Key y.スクールID, Key y.利用者ID, Key y.DalrorioUniqueKey})
                        ' OrderByDescending is stable, so when two logs tie on 偏差値, the earlier
                        ' one is chosen.
                        Dim log = grp.OrderByDescending(Function(y) y.偏差値).FirstOrDefault()
                        抽出したログ.Add(log)
                    Next
                Case Else
                    ' An unknown or empty radio name ends the whole filter run with an exception.
                    Throw New Exception("利用者毎にログを抽出する方法が不適切です")
            End Select

            logs = 抽出したログ.ToArray

        End If


        s = "ckフィルタ条件_企業を対象外にする"
        If Boolean.Parse(x(s)) Then
            logs = logs.Where(Function(y) y.スクール区分 <> "Corporation").ToArray
        End If


        Return logs
    End Function


    Public ReadOnly Property フィルタ適用 As Boolean
        Get
            ' True only when the selected radio button in gpフィルタ is rbフィルタ_有効.
            Return CommonCode.グループボックス選択項目取得(gpフィルタ) = "rbフィルタ_有効"
        End Get
    End Property


    ''' <summary>
    ''' The on/off state is kept in its own file, apart from the filter conditions.
    ''' </summary>
    Private Sub フィルタが有効かどうかを保存()
        Dim logs As New Dictionary(Of String, String)
        CommonCode.SetItemToDictionary(logs, "gpフィルタ", CommonCode.グループボックス選択項目取得(gpフィルタ))

        Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
        Dalrorio.GetDirectory(フォルダ)
        Dim filePath = フォルダ + $"\RD.CATLogAanalysis.FilterIsValid.xml"
        CommonCode.DataContractシリアル化(logs, filePath)
    End Sub

    Private Sub フィルタが有効かどうかを読み込み()
        Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
        Dalrorio.GetDirectory(フォルダ)
        Dim filePath = フォルダ + $"\RD.CATLogAanalysis.FilterIsValid.xml"
        If IO.File.Exists(filePath) Then
            Dim dic = DataContract非シリアル化(Of Dictionary(Of String, String))(filePath)
            ' If the key is missing this falls back to rbフィルタ_無効. If the file is missing, the
            ' control is left as it is.
            CommonCode.グループボックス選択項目設定(gpフィルタ, GetItemFromDictionary(dic, "gpフィルタ", "rbフィルタ_無効"))
        End If
    End Sub


    Public Property フィルタ条件 As Dictionary(Of String, String)

    ''' <summary>
    ''' The dictionary is rebound first, so the saved file always reflects the controls at save
    ''' time.
    ''' </summary>
    Private Sub フィルタ条件を保存()
        フィルタ条件_バインド()

        Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
        Dalrorio.GetDirectory(フォルダ)
        Dim filePath = フォルダ + $"\CATLogAanalysis.FilterSettings.xml"
        CommonCode.DataContractシリアル化(フィルタ条件, filePath)
    End Sub

    ''' <summary>
    ''' Each call replaces フィルタ条件 with a new dictionary. The key names must match the ones the
    ''' shared filter reads.
    ''' </summary>
    Public Sub フィルタ条件_バインド()
        フィルタ条件 = New Dictionary(Of String, String)

        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_中断したログを含めない", ckフィルタ条件_中断したログを含めない.Checked)
        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_対象外を含めない", ckフィルタ条件_対象外を含めない.Checked)
        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_実施時間が短いログを含めない", ckフィルタ条件_実施時間が短いログを含めない.Checked)
        CommonCode.SetItemToDictionary(フィルタ条件, "cmb実施時間が短いログを含めない2", cmbフィルタ条件_実施時間が短いログを含めない.SelectedItem)

        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_利用者毎にログを抽出する", ckフィルタ条件_利用者毎にログを抽出する.Checked)
        CommonCode.SetItemToDictionary(フィルタ条件, "gpフィルタ条件_利用者毎にログを抽出する", CommonCode.グループボックス選択項目取得(gpフィルタ条件_利用者毎にログを抽出する))

        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_学年を指定する", ckフィルタ条件_学年を指定する.Checked)
        Dim 学年リスト = ""
        ' Checked grades are joined with commas: checking "1" and "2" gives "1,2".
        For Each x In ckListフィルタ条件_学年を指定する.CheckedItems
            If 学年リスト <> "" Then 学年リスト += ","
            学年リスト &= x
        Next
        CommonCode.SetItemToDictionary(フィルタ条件, "ckListフィルタ条件_学年を指定する", 学年リスト)

        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_期間を指定する", ckフィルタ条件_期間を指定する.Checked)
        ' With no period selected an empty string is stored, and the shared filter then skips the
        ' period filter even if its checkbox is on.
        If フィルタ条件_期間.SelectedItems.Count = 0 Then
            CommonCode.SetItemToDictionary(フィルタ条件, "フィルタ条件_期間", "")
        Else
            CommonCode.SetItemToDictionary(フィルタ条件, "フィルタ条件_期間", フィルタ条件_期間.SelectedItem)
        End If
        CommonCode.SetItemToDictionary(フィルタ条件, "ckフィルタ条件_企業を対象外にする", ckフィルタ条件_企業を対象外にする.Checked)
    End Sub

    Private Sub フィルタ条件を読み込み()
        Dim フォルダ = Dalrorio.GetPath(DalrorioPath.AdminData, "") + "\CATLog"
        Dalrorio.GetDirectory(フォルダ)
        Dim filePath = フォルダ + $"\CATLogAanalysis.FilterSettings.xml"

        ' With no file, the dictionary is empty, so every control below gets its default value.
        If IO.File.Exists(filePath) Then
            フィルタ条件 = DataContract非シリアル化(Of Dictionary(Of String, String))(filePath)
        Else
            フィルタ条件 = New Dictionary(Of String, String)
        End If

        ' The defaults are on for every checkbox except the period checkbox, 10 for the duration,
        ' and the first test for the per-user pick.
        ckフィルタ条件_中断したログを含めない.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_中断したログを含めない", True)
        ckフィルタ条件_対象外を含めない.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_対象外を含めない", True)
        ckフィルタ条件_実施時間が短いログを含めない.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_実施時間が短いログを含めない", True)
        cmbフィルタ条件_実施時間が短いログを含めない.SelectedItem = GetItemFromDictionary(フィルタ条件, "cmb実施時間が短いログを含めない2", "10")

        ckフィルタ条件_利用者毎にログを抽出する.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_利用者毎にログを抽出する", True)
        CommonCode.グループボックス選択項目設定(gpフィルタ条件_利用者毎にログを抽出する, GetItemFromDictionary(フィルタ条件, "gpフィルタ条件_利用者毎にログを抽出する", "rbフィルタ条件_最初に実施した試験"))

        ckフィルタ条件_学年を指定する.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_学年を指定する", True)
        Dim strListフィルタ条件_学年を指定する As String = GetItemFromDictionary(フィルタ条件, "ckListフィルタ条件_学年を指定する", "")
        If strListフィルタ条件_学年を指定する = "" Then
            ' An empty saved list checks the first two grades, so the list needs at least two
            ' items. An empty list is also what gets saved when no grade was checked while the
            ' grade filter was off.
            ckListフィルタ条件_学年を指定する.SetItemChecked(0, True)
            ckListフィルタ条件_学年を指定する.SetItemChecked(1, True)
        Else
            Dim splited = strListフィルタ条件_学年を指定する.Split(",")
            For j = 0 To ckListフィルタ条件_学年を指定する.Items.Count - 1
                If splited.Contains(ckListフィルタ条件_学年を指定する.Items(j)) Then
                    ckListフィルタ条件_学年を指定する.SetItemChecked(j, True)
                Else
                    ckListフィルタ条件_学年を指定する.SetItemChecked(j, False)
                End If
            Next
        End If

        ckフィルタ条件_期間を指定する.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_期間を指定する", False)
        Dim strフィルタ条件_期間 As String = GetItemFromDictionary(フィルタ条件, "フィルタ条件_期間", "")
        ' An empty saved period leaves the current selection as it is.
        If strフィルタ条件_期間 <> "" Then
            フィルタ条件_期間.SelectedItem = strフィルタ条件_期間
        End If

        ckフィルタ条件_企業を対象外にする.Checked = GetItemFromDictionary(フィルタ条件, "ckフィルタ条件_企業を対象外にする", True)

    End Sub

#End Region


End Class
