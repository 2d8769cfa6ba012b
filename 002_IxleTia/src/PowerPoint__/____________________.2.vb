' Checks how many placeholders the slide master of a numbered design holds in the active
' presentation. 判定 compares that count with the first argument, and 判定検査 passes the actual count,
' or the error text, to Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライドマスタ_プレースホルダ_数
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライドマスタ_プレースホルダ_数"
		Me.m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal デザイン番号 As Integer"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' Index 1 is the design number, counted from 1 in Designs. For example, arguments 3
			' and 2 test whether the second design's master has three placeholders. A missing
			' design throws and gives False.
			Return (Me.App.ActivePresentation.Designs(Integer.Parse(_Argments(1))).SlideMaster.Shapes.Placeholders.Count = _Argments(0))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			Return Me.Get判定検査(Argments, CType(Me.App.ActivePresentation.Designs(Integer.Parse(_Argments(1))).SlideMaster.Shapes.Placeholders.Count, Integer))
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
