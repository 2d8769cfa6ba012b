' Checks the page orientation of one section of the active document. 判定 parses a section number
' and a WdOrientation, then compares Sections(n).PageSetup.Orientation with the parsed value. 判定検査
' reports the actual orientation, or the exception text, through Get判定検査.
Namespace Word基準
Public Class 印刷設定_印刷の向き2
	Inherits Office基準

#Region "基準を追加する時には、ここに１．基準ID、２．引数パターン、３．備考を記載してください"
	Public Sub New(Office構造 As Office構造)
		MyBase.New(Office構造)
		m_Office基準ID = "印刷設定_印刷の向き2"
		m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 向き As Word.WdOrientation"
		m_ArgmentsPatternSetup = ""
		m_ArgmentsPatternRemove = ""
		m_備考 = ""
	End Sub
#End Region

	'主に判定のみで使用
	Public Overrides Function 判定(Argments As String) As Boolean
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			' Sections is 1-based, and a section number that does not exist throws, which becomes
			' False. Orientation compares as a WdOrientation value, so landscape
			' (wdOrientLandscape, 1) matches an argument of 1.
			Return (App.ActiveDocument.Sections(ArgmentsResults(0)).PageSetup.Orientation = ArgmentsResults(1))
		Catch ex As Exception
			Return False
		End Try
	End Function

	'主に判定検査で使用
	Public Overrides Function 判定検査(Argments As String) As String
		Try
			Dim ArgmentsResults As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
			Return Get判定検査(Argments, App.ActiveDocument.Sections(ArgmentsResults(0)).PageSetup.Orientation)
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
