' Checks whether the slide number footer is visible on the slide master of a numbered design in
' the active presentation. 判定 compares the MsoTriState value with the argument, and 判定検査 passes it
' as an integer, or the error text, to Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライドマスタ_ヘッダーフッタ_スライド番号
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライドマスタ_ヘッダーフッタ_スライド番号"
		Me.m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal デザイン番号 As Integer"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' Index 1 is the design number, counted from 1. Any failure is caught and returns
			' False.
			Return (Me.App.ActivePresentation.Designs(Integer.Parse(_Argments(1))).SlideMaster.HeadersFooters.SlideNumber.Visible = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' The integer form shows msoTrue as -1 and msoFalse as 0, so a visible slide number
			' appears as -1 in the result.
			Return Me.Get判定検査(Argments, CType(Me.App.ActivePresentation.Designs(Integer.Parse(_Argments(1))).SlideMaster.HeadersFooters.SlideNumber.Visible, Integer))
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
