' Checks whether the application's grid-line display matches an expected MsoTriState value. The
' inspection reports the current setting, or the exception message when reading fails.
Namespace PowerPoint基準
	Public Class グリッド_表示 : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "グリッド_表示"

			m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				' Arr(0) is compared to DisplayGridLines as it is, and any failure, including a
				' bad argument string, gives False rather than an error.
				Return (App.DisplayGridLines = Arr(0))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Return Get判定検査(Argments, App.DisplayGridLines)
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
