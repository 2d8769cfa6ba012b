' Checks whether Word is currently in print preview. 判定 parses one Boolean and compares it with
' Application.PrintPreview. 判定検査 passes the live PrintPreview value, or the exception text on
' failure, to Get判定検査.
Namespace Word基準
Public Class 印刷プレビュー
	Inherits Office基準

#Region "基準を追加する時には、ここに１．基準ID、２．引数パターン、３．備考を記載してください"
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)
		m_Office基準ID = "印刷プレビュー"
		m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
	End Sub
#End Region

	'主に判定のみで使用
	Public Overrides Function 判定(Argments As String) As Boolean
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Return (App.PrintPreview = ArgmentsResults(0))
		Catch ex As Exception
			' Any failure counts as a non-match instead of propagating, such as an argument that
			' cannot be parsed or no reachable Word instance.
			Return False
		End Try
	End Function

	'主に判定検査で使用
	Public Overrides Function 判定検査(Argments As String) As String
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Return Get判定検査(Argments, App.PrintPreview)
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
