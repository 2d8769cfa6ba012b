' Keeps the client-side model and admin state for cloud subjects, shared explanation files and
' activation, and carries out admin commands against files in the product folder.
' AdminActionManager sends each command one of two ways: in Deployment mode it parses and runs the
' command in this process, otherwise it passes the argument string to the DorteRio executable.
' Subject installs live in Subjects.ini, activations in the encrypted Act.ini, and admin settings
' in a lazily loaded dictionary saved to AdminActionDatabase.xml.
Imports System.IO
Imports Microsoft.WindowsAzure.StorageClient

'Cloud----------------------
'Cloud----------------------


Public Class クラウド科目
	Public Sub New(ByVal _科目ID As String, ByVal _クラウド科目区分 As クラウド科目区分, ByVal _Parent As DalrorioCloudManager)
		Me.科目ID = _科目ID
		Me.クラウド科目区分 = _クラウド科目区分
		Me.Parent = _Parent
	End Sub
	Public Property Parent As DalrorioCloudManager
	Public Property 科目ID As String
	Public Property クラウド科目区分 As クラウド科目区分

	''' <summary>
	''' The base class asks only for its own subject ID; an override can return several IDs so that
	''' one subject pulls questions for many.
	''' </summary>
	Public Overridable ReadOnly Property QuestionDataをダウンロードする科目ID As String()
		Get
			Return New String() {科目ID}
		End Get
	End Property

	''' <summary>
	''' Works out the data on every read by asking Parent to extract the IDs above from its combined
	''' QuestionData, so Parent must be set.
	''' </summary>
	Public Overridable ReadOnly Property DalrorioCloudQuestionData As DalrorioCloudService.QuestionData
		Get
			Return Parent.統合QuestionDataから抽出(QuestionDataをダウンロードする科目ID)
		End Get
	End Property

End Class
'Cloud----------------------
'Cloud----------------------
Public Class 共有解説
	''' <summary>
	''' The file name must have at least four dot-separated parts, and the second and third must be
	''' integers. For example, "A01.12.3.解答.mht" gives 科目ID "A01", 共有問題ID 12, 表示順 3 and タブ名 "解答".
	''' </summary>
	Public Sub New(ByVal _ファイル名 As String)
		Me.変更前ファイル名 = _ファイル名
		科目ID = _ファイル名.Split(".")(0)
		共有問題ID = CInt(_ファイル名.Split(".")(1))
		表示順 = CInt(_ファイル名.Split(".")(2))
		タブ名 = _ファイル名.Split(".")(3)
	End Sub

	Public Property 変更前ファイル名 As String
	''' <summary>
	''' Rebuilt from the current properties, so editing 表示順 to 5 in the example above yields
	''' "A01.12.5.解答.mht" while 変更前ファイル名 keeps the old name.
	''' </summary>
	Public ReadOnly Property 変更後ファイル名 As String
		Get
			Return 科目ID & "." & 共有問題ID & "." & 表示順 & "." & タブ名 & ".mht"
		End Get
	End Property

	Public Property 科目ID As String
	Public Property 共有問題ID As Integer
	Public Property 表示順 As Integer
	Public Property タブ名 As String
	Public ReadOnly Property タブ区分 As 共有解説タブ区分
		Get
			' Only the first two characters are matched ("ﾎﾟ" is two half-width characters). A タブ名
			' shorter than two characters throws from Substring, and an unmatched prefix reaches
			' the Throw below.
			Select Case タブ名.Substring(0, 2)
				Case "はじ"
					Return 共有解説タブ区分.はじめに
				Case "解答"
					Return 共有解説タブ区分.解答
				Case "ﾎﾟ"
					Return 共有解説タブ区分.ﾎﾟｲﾝﾄ
				Case "参考"
					Return 共有解説タブ区分.参考
				Case "使用"
					Return 共有解説タブ区分.使用例
			End Select

			Throw New Exception("タブ区分が不適切です")

		End Get
	End Property

End Class

Public Class ActivateManager
	Private m_シリアルc As DalrorioCloudService.シリアル()
	Public Property シリアルc As DalrorioCloudService.シリアル()
		Get
			' The getter never returns Nothing: an unset or cleared value comes back as an empty
			' array.
			If m_シリアルc Is Nothing Then m_シリアルc = New DalrorioCloudService.シリアル() {}
			Return m_シリアルc
		End Get
		Set(value As DalrorioCloudService.シリアル())
			m_シリアルc = value
		End Set
	End Property

	Public ReadOnly Property PC名 As String
		Get
			' Upper-cased, so "pc01" is returned as "PC01".
			Return UCase(CommonCode.PC名を取得する)
		End Get
	End Property
End Class

Public Class AdminActionManager
	Private m_AdminActionDatabase As Dictionary(Of String, String)
	Public ReadOnly Property AdminActionDatabase As Dictionary(Of String, String)
		Get
			' Loaded on first access only. If the XML file is missing, the dictionary starts empty
			' and the file is created only when AdminActionDatabase更新 runs.
			If m_AdminActionDatabase Is Nothing Then
				Dim file As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\AdminActionDatabase.xml"
				If System.IO.File.Exists(file) Then
					m_AdminActionDatabase = CommonCode.DataContract非シリアル化(Of Dictionary(Of String, String))(file)
				Else
					m_AdminActionDatabase = New Dictionary(Of String, String)
				End If
			End If
			Return m_AdminActionDatabase
		End Get
	End Property
	Public Sub AdminActionDatabase更新()
		Dim fname As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\AdminActionDatabase.xml"
		' Writes the backing field directly, so the property must have been read first; every
		' caller in this class touches AdminActionDatabase before calling this.
		CommonCode.DataContractシリアル化(m_AdminActionDatabase, fname)
	End Sub
	Public Function AdminAction読み込み(Name As String, DefaultValue As String) As String
		' In Deployment mode settings come from the XML dictionary; otherwise they come from the
		' LocalMachine registry key.
		If Dalrorio.Deployment() = True Then
			Return CommonCode.GetItemFromDictionary(Of String, String)(AdminActionDatabase, Name, DefaultValue)
		Else
			Return Dalrorio.GetRegistry(サブキー区分.LocalMachine_Dalrorio, Name, DefaultValue)
		End If
	End Function

	Public Sub AdminAction実行(CmdArgs As String)
		If Dalrorio.Deployment() = True Then
			' Arguments are split on single spaces, so no single argument may contain a space.
			AdminAction実行_Deployment(CmdArgs.Split(" "))
		Else
			CommonCode.プログラムを実行(Dalrorio.GetPath(DalrorioPath.DorteRio_exe, ""), CmdArgs, True)
		End If
	End Sub


	Private Sub AdminAction実行_Deployment(CmdArgs As String())
		Select Case CmdArgs(0)
			Case "SetRegistry"
				SetRegistry(CmdArgs(1))
			Case "Install"
				' Tokens are: 1 subjects, 2 version, 3 limit flag, 4 limit date, 5 cloud flag. A
				' true flag with an unparsable date falls through to an install with no limit; all
				' six tokens must exist for CmdArgs(5).
				If Boolean.Parse(CmdArgs(3)) = True AndAlso IsDate(CmdArgs(4)) Then
					Install(CmdArgs(1), CmdArgs(2), True, CDate(CmdArgs(4)), Boolean.Parse(CmdArgs(5)))
				Else
					Install(CmdArgs(1), CmdArgs(2), False, Today, Boolean.Parse(CmdArgs(5)))
				End If
			Case "Uninstall"
				Uninstall(CmdArgs(1))
			Case "UninstallAll"
				UninstallAll()
			Case "Activate"
				Activate(CmdArgs(1), CmdArgs(2))
			Case "Unactivate"
				Unactivate(CmdArgs(1))
			Case "ChangeVersion"
				ChangeVersion(CmdArgs(1))
			Case "psInitialSettings"
				' Expects "premium,schoolID,shared,loginName", for example "true,S01,false,true".
				Dim temp() As String = CmdArgs(1).Split(",")
				psInitialSettings(Boolean.Parse(temp(0)), CStr(temp(1)), Boolean.Parse(temp(2)), Boolean.Parse(temp(3)))
			Case "psInitialSettings_SchoolID"
				' Any argument count other than exactly two clears the school ID to an empty
				' string.
				If CmdArgs.Length = 2 Then
					psInitialSettings_SchoolID(CStr(CmdArgs(1)))
				Else
					psInitialSettings_SchoolID("")
				End If
			Case "psInitialSettings_PremiumSystem"
				psInitialSettings_PremiumSystem(CBool(CmdArgs(1)))
			Case "psInitialSettingsClear"
				psInitialSettingsClear()
			Case "FileCopy"
				' Expects "source-target,source-target", so neither path may contain a comma or a
				' hyphen.
				Dim pairs As String() = CmdArgs(1).Split(",")
				For Each pair As String In pairs
					Dim source As String = pair.Split("-")(0)
					Dim target As String = pair.Split("-")(1)
					FileCopy(source, target)
				Next
			Case "FileDelete"
				If File.Exists(CmdArgs(1)) = True Then
					Kill(CmdArgs(1))
				End If
			Case "FileCopy2"
				Dim SourceDir As String = CmdArgs(1)
				Dim TargetDir As String = CmdArgs(2)
				Dim ソースmasks() As String = CmdArgs(3).Split(",")
				Dim ターゲットmasks() As String = CmdArgs(4).Split(",")
				' Masks are paired by index, so the target list needs at least as many entries as
				' the source list; missing source files are skipped.
				For ins = 0 To ソースmasks.Count - 1
					If File.Exists(SourceDir & "\" & ソースmasks(ins)) = True Then
						File.Copy(SourceDir & "\" & ソースmasks(ins), TargetDir & "\" & ターゲットmasks(ins), True)
					End If
				Next
		End Select
	End Sub

	Public Sub Install(SubjectString As String, Version As String, LimitterValid As Boolean, LimitDate As String, IsCloud As Boolean)
		Dim File As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\Subjects.ini"

		Dim t_Subjects As New DataSetSubjects
		With t_Subjects
			Dim dtSubjects As DataTable = .Tables(0)

			If Dir(File, vbNormal) <> "" Then
				.ReadXml(File, XmlReadMode.IgnoreSchema)
			End If

			Dim dr As DataRow
			' "Update" is a reserved value that stamps Version on every installed row and ignores
			' the other arguments.
			If SubjectString = "Update" Then
				For Each dr In dtSubjects.Rows
					dr("Version") = Version
				Next
			Else
				For Each SubjectID As String In SubjectString.Split(",")
					' Find relies on 科目ID being the primary key of the typed table. An existing
					' row is updated in place, so reinstalling a subject never duplicates it.
					dr = dtSubjects.Rows.Find(SubjectID)
					If dr Is Nothing Then
						dr = dtSubjects.NewRow
						dr("科目ID") = SubjectID
						dtSubjects.Rows.Add(dr)
					End If
					dr("Version") = Version
					If LimitterValid = True Then
						dr("利用期限有効") = True
						dr("利用期限") = CDate(LimitDate)
					Else
						dr("利用期限有効") = False
						' With no limit, the date column still gets today's date so the row has a
						' value.
						dr("利用期限") = Today
					End If
					dr("クラウド") = IsCloud
				Next
			End If

			If Dir(Path.GetDirectoryName(File), vbDirectory) = "" Then MkDir(Path.GetDirectoryName(File))
			.WriteXml(File, XmlWriteMode.IgnoreSchema)

		End With

	End Sub


	Public Sub Uninstall(SubjectString As String)
		Dim File As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\Subjects.ini"

		Dim t_Subjects As New DataSetSubjects
		With t_Subjects
			Dim dtSubjects As DataTable = .Tables(0)

			' If Subjects.ini is missing there is nothing to remove, and no file is created.
			If Not Dir(File, vbNormal) = "" Then

				.ReadXml(File, XmlReadMode.IgnoreSchema)

				Dim dr As DataRow
				For Each SubjectID As String In SubjectString.Split(",")
					dr = dtSubjects.Rows.Find(SubjectID)
					If Not dr Is Nothing Then
						' Rows marked with Delete are left out when the table is written back.
						dr.Delete()
					End If
				Next

				.WriteXml(File, XmlWriteMode.IgnoreSchema)
			End If

		End With

	End Sub

	Public Sub UninstallAll()
		Dim File As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\Subjects.ini"
		' Removes only the install list; Act.ini is left as it is.
		If Dir(File, vbNormal) <> "" Then Kill(File)
	End Sub

	Public Sub Activate(SubjectString As String, シリアルNO As String)

		Dim Fname As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\Act.ini"
		Dim t_data As New DataSetAct
		With t_data

			Dim dt As DataTable = .Tables(0)

			If Dir(Fname, vbNormal) <> "" Then

				' Decrypts Act.ini in place with the value obtained for Encrypt_PW. The second
				' existence check below then reads the plain XML.
				CommonCode.ファイル復号化(Fname, Dalrorio.GetPath(DalrorioPath.Encrypt_PW, ""), "")

			End If

			If Dir(Fname, vbNormal) <> "" Then

				.ReadXml(Fname, XmlReadMode.IgnoreSchema)
				' The plain file is removed right after reading, so the only copy kept on disk is
				' the one re-encrypted below.
				Kill(Fname)

			End If

			For Each SubjectID As String In SubjectString.Split(",")

				Dim dr As DataRow = dt.Rows.Find(SubjectID)
				If dr Is Nothing Then
					dr = dt.NewRow
					dr("SubjectID") = SubjectID
					dt.Rows.Add(dr)
				End If

				dr("SerialNO") = シリアルNO
				' Reactivating a subject overwrites its serial and date rather than adding a row.
				dr("ActivateDate") = Today

			Next

			If Dir(Path.GetDirectoryName(Fname), vbDirectory) = "" Then MkDir(Path.GetDirectoryName(Fname))
			.WriteXml(Fname, XmlWriteMode.IgnoreSchema)

			If Dir(Fname, vbNormal) <> "" Then

				CommonCode.ファイル暗号化(Fname, Dalrorio.GetPath(DalrorioPath.Encrypt_PW, ""))

			End If

		End With

	End Sub

	Public Sub Unactivate(SubjectString As String)
		Dim Fname As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\Act.ini"
		Dim t_Data As New DataSetAct
		With t_Data

			Dim dt As DataTable = .Tables(0)


			If Dir(Fname, vbNormal) <> "" Then
				CommonCode.ファイル復号化(Fname, Dalrorio.GetPath(DalrorioPath.Encrypt_PW, ""), "")
			End If


			If Dir(Fname, vbNormal) <> "" Then

				.ReadXml(Fname, XmlReadMode.IgnoreSchema)
				Kill(Fname)

				' Changes are made only when Act.ini existed; otherwise no empty file is written.
				For Each SubjectID As String In SubjectString.Split(",")

					Dim dr As DataRow = dt.Rows.Find(SubjectID)
					If Not dr Is Nothing Then
						dr.Delete()
					End If

				Next

				.WriteXml(Fname, XmlWriteMode.IgnoreSchema)

				If Dir(Fname, vbNormal) <> "" Then
					CommonCode.ファイル暗号化(Fname, Dalrorio.GetPath(DalrorioPath.Encrypt_PW, ""))
				End If


			End If
		End With

	End Sub

	Public Sub ChangeVersion(Version As String)
		Dim File As String = Dalrorio.GetPath(DalrorioPath.ProductFolder, "") & "\Subjects.ini"

		Dim t_Subjects As New DataSetSubjects
		With t_Subjects
			Dim dtSubjects As DataTable = .Tables(0)
			If Dir(File, vbNormal) <> "" Then
				.ReadXml(File, XmlReadMode.IgnoreSchema)
			End If

			Dim dr As DataRow
			For Each dr In dtSubjects.Rows
				' Does the same as Install with "Update", but callable directly.
				dr("Version") = Version
			Next
			If Dir(Path.GetDirectoryName(File), vbDirectory) = "" Then MkDir(Path.GetDirectoryName(File))
			.WriteXml(File, XmlWriteMode.IgnoreSchema)
		End With
	End Sub

	Public Sub SetRegistry(レジストリ名と値の配列文字列 As String)
		For Each SD As String In レジストリ名と値の配列文字列.Split(",")
			' Each entry is "Name-Value". The change stays in memory until AdminActionDatabase更新
			' saves it.
			Dim Name_Value() As String = SD.Split("-")
			CommonCode.SetItemToDictionary(Of String, String)(AdminActionDatabase, Name_Value(0), Name_Value(1))
		Next
	End Sub

	Public Sub FileCopy(sourceFile As String, targetFile As String)
		File.Copy(sourceFile, targetFile, True)
	End Sub

	Public Sub psInitialSettings(プレミアムシステム有効 As Boolean, スクールID As String, 共有型 As Boolean, PCログイン名をログインIDにする As Boolean)
		' The Boolean is stored as its string form, "True" or "False".
		CommonCode.SetItemToDictionary(Of String, String)(AdminActionDatabase, "psプレミアムシステム有効_初期値", プレミアムシステム有効)
		CommonCode.SetItemToDictionary(Of String, String)(AdminActionDatabase, "psスクールID", スクールID)
		AdminActionDatabase更新()

	End Sub

	Public Sub psInitialSettings_SchoolID(スクールID As String)
		CommonCode.SetItemToDictionary(Of String, String)(AdminActionDatabase, "psスクールID", スクールID)
		AdminActionDatabase更新()
	End Sub

	Public Sub psInitialSettings_PremiumSystem(プレミアムシステム有効 As Boolean)
		CommonCode.SetItemToDictionary(Of String, String)(AdminActionDatabase, "psプレミアムシステム有効_初期値", プレミアムシステム有効)
		AdminActionDatabase更新()
	End Sub

	Public Sub psInitialSettingsClear()
		' Remove ignores missing keys, so clearing twice does no harm.
		AdminActionDatabase.Remove("psプレミアムシステム有効_初期値")
		AdminActionDatabase.Remove("psスクールID")
		AdminActionDatabase更新()
	End Sub

End Class
