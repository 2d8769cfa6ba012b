' Checks whether the active presentation's slide show settings play narration. 判定 compares the
' MsoTriState setting with the argument, and 判定検査 passes the actual value as an integer, or the
' error text, to Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライドショー_ナレーション
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライドショー_ナレーション"
		Me.m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' Any error in parsing the argument or reading the setting is caught and returns False
			' instead of propagating.
			Return (Me.App.ActivePresentation.SlideShowSettings.ShowWithNarration = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' As an integer, msoTrue shows as -1 and msoFalse as 0 in the inspection result.
			Return Me.Get判定検査(Argments, CType(Me.App.ActivePresentation.SlideShowSettings.ShowWithNarration, Integer))
		Catch ex As Exception
			Return Me.Get判定検査(Argments, ex.Message)
		End Try
	End Function

	Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
		Get
			Return CType(Me.m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
		End Get
	End Property

End Class

End Namespace
