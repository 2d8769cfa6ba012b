' Checks the range type in the active presentation's slide show settings. 判定 compares it with the
' given PpSlideShowRangeType value, and 判定検査 passes the actual value as an integer, or the error
' text, to Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライドショー_範囲設定
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライドショー_範囲設定"
		Me.m_ArgmentsPattern判定 = "ByVal タイプ As PpSlideShowRangeType"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' The enum is compared with the Object list element at run time. A value that can't
			' convert, or no active presentation, throws and the catch returns False.
			Return (Me.App.ActivePresentation.SlideShowSettings.RangeType = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			Return Me.Get判定検査(Argments, CType(Me.App.ActivePresentation.SlideShowSettings.RangeType, Integer))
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
