' Checks the AutoShape type of one shape on one slide of the active presentation against an
' expected MsoAutoShapeType. The yes/no check gives False on any failure, while the inspection
' reports the current type or the exception message.
Namespace PowerPoint基準
	Public Class オートシェイプ_種類 : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "オートシェイプ_種類"

			m_ArgmentsPattern判定 = "ByVal 種類 As MsoAutoShapeType, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				' The slide and shape numbers are parsed from Arr(2) and Arr(1) and used as
				' collection indexes. A non-numeric or out-of-range number throws and lands in the
				' Catch, which returns False.
				Return (App.ActivePresentation.Slides(Integer.Parse(Arr(2))).Shapes(Integer.Parse(Arr(1))).AutoShapeType = Arr(0))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(Arr(2))).Shapes(Integer.Parse(Arr(1))).AutoShapeType)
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
