' Checks the fill type of a numbered slide's background in the active presentation. 判定 compares it
' with the given MsoFillType value, and 判定検査 passes the actual type as text, or the error text, to
' Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライド_背景タイプ
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライド_背景タイプ"
		Me.m_ArgmentsPattern判定 = "ByVal タイプ As MsoFillType, ByVal スライド番号 As Integer"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' Index 1 holds the slide number and must parse as a whole number. PowerPoint counts
			' slides from 1, so 0 or a number beyond the last slide throws and gives False.
			Return (Me.App.ActivePresentation.Slides(Integer.Parse(_Argments(1))).Background.Fill.Type = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			Return Me.Get判定検査(Argments, CStr(Me.App.ActivePresentation.Slides(Integer.Parse(_Argments(1))).Background.Fill.Type))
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
