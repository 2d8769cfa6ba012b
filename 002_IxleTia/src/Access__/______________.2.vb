' Checks whether a field's Size in a table of the current DAO database equals an expected value.
' 判定 returns the comparison, or False on any exception, and 判定検査 reports the actual size or the
' exception message through Get判定検査.
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class テーブル_フィールド_サイズ
	Inherits Office基準

	'=============================================================================
	'機能：コンストラクタ
	'引数：Office構造     :Office構造
	'戻値：なし
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)

		m_Office基準ID = "テーブル_フィールド_サイズ"
		' args(0) is the expected size, args(1) the field name and args(2) the table name,
		' matching the lookups below.
		m_ArgmentsPattern判定 = "ByVal サイズ As Integer, ByVal フィールド名 As String, ByVal テーブル名 As String"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
		m_備考 = ""
	End Sub

	'=============================================================================
	'機能：基準が適合しているか否かを返す
	'引数：Argments         :Officeオートメーション用引数
	'戻値：基準に適合する場合はTrue、しない場合はFalse
	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

			' TableDefs and Fields are indexed by name, so an unknown table or field raises an
			' error that the Catch turns into False.
			Return App.CurrentDb.TableDefs(args(2)).Fields(args(1)).Size = args(0)

		Catch ex As Exception
			Return False

		End Try
	End Function

	'=============================================================================
	'機能：判定検査結果を文字列で返す
	'引数：Argments     :Officeオートメーション用引数
	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

			Return Get判定検査(Argments, App.CurrentDb.TableDefs(args(2)).Fields(args(1)).Size)

		Catch ex As Exception
			Return Get判定検査(Argments, ex.Message)

		End Try
	End Function

	'============================================================================
	'属性：Accessオートメーション用オブジェクトの参照
	Protected ReadOnly Property App As Access.Application
		Get
			Return m_Office構造.App
		End Get
	End Property

	'============================================================================
	'属性：Access操作は単一インスタンス
	Private ReadOnly Property Access操作 As Access操作
		Get
			Return Dalrorio.App構造.App操作
		End Get
	End Property

End Class
End Namespace
