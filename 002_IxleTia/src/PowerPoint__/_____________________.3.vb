' Checks the vertical text anchor of one shape on a design's slide master in the active
' presentation. 判定 compares it with the given MsoVerticalAnchor value, and 判定検査 passes the actual
' value as an integer, or the error text, to Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライドマスタ_テキスト垂直アンカー
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライドマスタ_テキスト垂直アンカー"
		Me.m_ArgmentsPattern判定 = "ByVal アンカー As MsoVerticalAnchor, ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' Index 2 picks the design and index 1 the shape, both counted from 1. A number that
			' doesn't parse or lies out of range throws and yields False.
			Return (Me.App.ActivePresentation.Designs(Integer.Parse(_Argments(2))).SlideMaster.Shapes(Integer.Parse(_Argments(1))).TextFrame.VerticalAnchor = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			Return Me.Get判定検査(Argments, CType(Me.App.ActivePresentation.Designs(Integer.Parse(_Argments(2))).SlideMaster.Shapes(Integer.Parse(_Argments(1))).TextFrame.VerticalAnchor, Integer))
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
