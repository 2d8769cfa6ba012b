' Checks whether the chart embedded in one shape on one slide of the active presentation has an
' expected XlChartType. Both methods parse the same argument pattern, go through
' Slides(slide).Shapes(shape).OLEFormat to the embedded Graph application, and read
' Chart.ChartType. Any failure gives False, or makes the exception message the inspected value.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
	Public Class グラフ_種類 : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "グラフ_種類"

			' Arguments are read by position in this order: Arr(0) is the chart type, Arr(1) the
			' shape number and Arr(2) the slide number.
			m_ArgmentsPattern判定 = "ByVal 種類 As XlChartType, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Dim App2 As Graph.Application = App.ActivePresentation.Slides(Integer.Parse(Arr(2))).Shapes(Integer.Parse(Arr(1))).OLEFormat.Object.application
				Return (App2.Chart.ChartType = Arr(0))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Dim App2 As Graph.Application = App.ActivePresentation.Slides(Integer.Parse(Arr(2))).Shapes(Integer.Parse(Arr(1))).OLEFormat.Object.application
				Return Get判定検査(Argments, App2.Chart.ChartType)
			Catch ex As Exception
				Return Get判定検査(Argments, ex.Message)
			End Try
		End Function

#Region "Shortcut"
		Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
			Get
				Return m_Office構造.App
			End Get
		End Property
#End Region

	End Class
End Namespace
