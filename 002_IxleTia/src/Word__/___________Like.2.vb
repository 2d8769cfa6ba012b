' Matches an inline shape's alternative text in the active document against a pattern. 判定 applies
' the VB Like operator to the AlternativeText of the shape chosen by the first argument. 判定検査
' reports the actual text, or the exception message, through Get判定検査 so mismatches can be
' inspected.
Imports Microsoft.Office.Interop.Word

Namespace Word基準
Public Class ワードアート_文字列_Like
	Inherits Office基準

#Region "基準を追加する時には、ここに１．基準ID、２．引数パターン、３．備考を記載してください"
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)
		m_Office基準ID = "ワードアート_文字列_Like"
		m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 文字列 As String"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
		m_備考 = ""
	End Sub
#End Region

	'主に判定のみで使用
	Public Overrides Function 判定(Argments As String) As Boolean
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			' Like treats the second argument as a wildcard pattern: "Logo*" matches "Logo top"
			' but not "Top logo". To match a literal ?, * or #, put it in brackets, for example
			' [?].
			Return (App.ActiveDocument.InlineShapes(ArgmentsResults(0)).AlternativeText Like ArgmentsResults(1))
		Catch ex As Exception
			Return False
		End Try
	End Function
	
	'主に判定検査で使用
	Public Overrides Function 判定検査(Argments As String) As String
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Return Get判定検査(Argments, App.ActiveDocument.InlineShapes(ArgmentsResults(0)).AlternativeText)
		Catch ex As Exception
			Return Get判定検査(Argments, ex.Message)
		End Try
	End Function

#Region "App, Selection, ActiveDocument等のオブジェクトは必要なものを書き込んでください"
	Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
		Get
			Return  m_Office構造.App
		End Get
	End Property
#End Region


End Class
End Namespace
