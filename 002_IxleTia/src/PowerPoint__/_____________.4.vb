' Checks the starting slide number set in the active presentation's slide show settings. 判定
' compares it with the one argument, and 判定検査 passes the actual number, or the error text, to
' Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライドショー_開始
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライドショー_開始"
		Me.m_ArgmentsPattern判定 = "ByVal 開始 As Integer"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' The Object element from the list is converted at run time for the comparison. Any
			' failure, such as no open presentation, is caught and reported as False.
			Return (Me.App.ActivePresentation.SlideShowSettings.StartingSlide = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			Return Me.Get判定検査(Argments, CType(Me.App.ActivePresentation.SlideShowSettings.StartingSlide, Integer))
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
