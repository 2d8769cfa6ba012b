' Checks whether the active Word document's page setup lines per page equals an expected value. 判定
' returns True or False, and 判定検査 reports the actual value, or an exception message, through
' Get判定検査. Both methods parse their argument string with the pattern the constructor stores.
Namespace Word基準
Public Class 印刷設定_1ページ行数
	Inherits Office基準

#Region "基準を追加する時には、ここに１．基準ID、２．引数パターン、３．備考を記載してください"
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)
		m_Office基準ID = "印刷設定_1ページ行数"
		' One Single argument: for example "40" makes 判定 return True only when LinesPage is 40.
		m_ArgmentsPattern判定 = "ByVal 行数 As Single"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
	End Sub
#End Region

	'主に判定のみで使用
	Public Overrides Function 判定(Argments As String) As Boolean
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Return (App.ActiveDocument.PageSetup.LinesPage = ArgmentsResults(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	'主に判定検査で使用
	Public Overrides Function 判定検査(Argments As String) As String
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Return Get判定検査(Argments, App.ActiveDocument.PageSetup.LinesPage)
		Catch ex As Exception
			Return Get判定検査(Argments, ex.Message)
		End Try
	End Function

#Region "App, Selection, ActiveDocument等のオブジェクトは必要なものを書き込んでください"
	Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
		Get
			Return m_Office構造.App
		End Get
	End Property
#End Region


End Class
End Namespace
