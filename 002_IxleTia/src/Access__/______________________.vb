' Checks a table field's lookup settings (row source, bound column, column count and column
' widths), read from the first control of a combo-box form returned by
' Access操作.フィールドプロパティ判定用フォーム作成. 判定 compares all four with expected values, and 判定検査 builds a
' labelled multi-line summary of the actual values for Get判定検査. Both close all forms without
' saving in Finally.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Namespace Access基準
Public Class テーブル_フィールド_ルックアップフィールド
	Inherits Office基準

	'=============================================================================
	'機能：コンストラクタ
	'引数：Office構造     :Office構造
	'戻値：なし
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)

		m_Office基準ID = "テーブル_フィールド_ルックアップフィールド"
		' There are six arguments in this order: row source, bound column, column count, column
		' widths, then the field name as args(4) and the table name as args(5).
		m_ArgmentsPattern判定 = "ByVal 値集合ソース As String, ByVal 連結列 As Integer, ByVal 列数 As Integer, ByVal 列幅 As String, ByVal フィールド名 As String, ByVal テーブル名 As String"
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

			Dim objForm As Access.Form = Access操作.フィールドプロパティ判定用フォーム作成(Access.AcControlType.acComboBox, args(4), args(5))
			Dim objComboBox As Access.ComboBox = objForm.Controls(0)

			' Both row sources pass through the same SQL文よりセミコロン削除 call before comparing. And, not
			' AndAlso, evaluates all four comparisons, and any single mismatch yields False.
			Return Access操作.SQL文よりセミコロン削除(objComboBox.RowSource) = Access操作.SQL文よりセミコロン削除(args(0)) _
				And objComboBox.BoundColumn = args(1) _
				And objComboBox.ColumnCount = args(2) _
				And objComboBox.ColumnWidths = args(3)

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

			Dim objForm As Access.Form = Access操作.フィールドプロパティ判定用フォーム作成(Access.AcControlType.acComboBox, args(4), args(5))
			Dim objComboBox As Access.ComboBox = objForm.Controls(0)

			' The summary starts with a line break and puts each setting on its own labelled line,
			' and it applies the same row-source call as 判定 so the report shows what was compared.
			Dim strActual As String = vbNewLine
			strActual &= "値集合ソース：" & Access操作.SQL文よりセミコロン削除(objComboBox.RowSource) & vbNewLine
			strActual &= "連結列：" & objComboBox.BoundColumn & vbNewLine
			strActual &= "列数：" & objComboBox.ColumnCount & vbNewLine
			strActual &= "列幅：" & objComboBox.ColumnWidths & vbNewLine

			Return Get判定検査(Argments, strActual)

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
