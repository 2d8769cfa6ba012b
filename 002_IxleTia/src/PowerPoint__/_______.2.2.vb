' Checks the active presentation's grid spacing against an expected value, comparing whole parts
' only. The inspection reports the current spacing, or the exception message if reading it fails.
Namespace PowerPoint基準
	Public Class グリッド_間隔 : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "グリッド_間隔"

			m_ArgmentsPattern判定 = "ByVal 間隔 As Single"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				' Int floors both sides, so a spacing of 12.6 and an argument of 12.2 both give 12
				' and match.
				Return (Int(App.ActivePresentation.GridDistance) = Int(Arr(0)))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Return Get判定検査(Argments, Int(App.ActivePresentation.GridDistance))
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
