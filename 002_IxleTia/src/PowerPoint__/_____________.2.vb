' Checks one colour of a slide's colour scheme in the active presentation against given red, green
' and blue parts. 判定 gives the match as True or False, and 判定検査 hands the arguments and the actual
' colour, or the error text, to Get判定検査.
Imports Microsoft.VisualBasic

Namespace PowerPoint基準

Public Class スライド_配色の設定
	Inherits Office基準


	Public Sub New(ByVal Office構造 As PowerPoint構造)
		MyBase.New(Office構造)
		Me.m_Office基準ID = "スライド_配色の設定"
		Me.m_ArgmentsPattern判定 = "ByVal R As Integer, ByVal G As Integer, ByVal B As Integer, ByVal 配色対象 As PpColorSchemeIndex, ByVal スライド番号 As Integer"
		Me.m_ArgmentsPatternSetup = ""
		Me.m_ArgmentsPatternRemove = ""
		Me.m_備考 = ""
	End Sub

	Public Overrides Function 判定(ByVal Argments As String) As Boolean
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			' The parts are at indices 0 to 2, the scheme index at 3 and the slide number at 4.
			' RGB packs the parts as R + G*256 + B*65536, so 0,0,255 gives 16711680. Any error
			' thrown along the way yields False.
			Return (Me.App.ActivePresentation.Slides(CInt(_Argments(4))).ColorScheme(CType(_Argments(3), Microsoft.Office.Interop.PowerPoint.PpColorSchemeIndex)).RGB = RGB(CInt(_Argments(0)), CInt(_Argments(1)), CInt(_Argments(2))))
		Catch ex As Exception
			Return False
		End Try
	End Function

	Public Overrides Function 判定検査(ByVal Argments As String) As String
		Try
			Dim _Argments As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)
			Return Me.Get判定検査(Argments, CStr(Me.App.ActivePresentation.Slides(CInt(_Argments(4))).ColorScheme(CType(_Argments(3), Microsoft.Office.Interop.PowerPoint.PpColorSchemeIndex)).RGB))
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
