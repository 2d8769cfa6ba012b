' Checks whether a table field's InputMask matches an expected string, reading it from the first
' control of a text-box form returned by Access操作.フィールドプロパティ判定用フォーム作成. 判定 returns the comparison,
' and 判定検査 reports the actual mask or the exception message through Get判定検査. Both close all forms
' without saving in Finally, whether the read succeeded or threw.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class テーブル_フィールド_定型入力
	Inherits Office基準

	'=============================================================================
	'機能：コンストラクタ
	'引数：Office構造     :Office構造
	'戻値：なし
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)

		m_Office基準ID = "テーブル_フィールド_定型入力"
		' args(0) is the expected mask, args(1) the field name and args(2) the table name.
		m_ArgmentsPattern判定 = "ByVal 定型入力 As String, ByVal フィールド名 As String, ByVal テーブル名 As String"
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

			Dim objForm As Access.Form = Access操作.フィールドプロパティ判定用フォーム作成(Access.AcControlType.acTextBox, args(1), args(2))
			' Assigning Controls(0) to Access.TextBox fails if the first control is of another
			' type, and the Catch turns that into False.
			Dim objTextBox As Access.TextBox = objForm.Controls(0)

			Return objTextBox.InputMask = args(0)

		Catch ex As Exception
			Return False

		Finally
			Access操作.すべてのフォームを閉じる(Access.AcCloseSave.acSaveNo)

		End Try
	End Function

	'=============================================================================
	'機能：判定検査結果を文字列で返す
	'引数：Argments     :Officeオートメーション用引数
	Public Overrides Function 判定検査(ByVal Argments As String) As String

		Try
			Dim args As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

			Dim objForm As Access.Form = Access操作.フィールドプロパティ判定用フォーム作成(Access.AcControlType.acTextBox, args(1), args(2))
			Dim objTextBox As Access.TextBox = objForm.Controls(0)

			' The mask is read inside the Return expression, before Finally closes the forms.
			Return Get判定検査(Argments, objTextBox.InputMask)

		Catch ex As Exception
			Return Get判定検査(Argments, ex.Message)

		Finally
			Access操作.すべてのフォームを閉じる(Access.AcCloseSave.acSaveNo)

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
