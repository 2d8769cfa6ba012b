' Checks the effect type of one entry in the title master's main animation sequence against an
' expected MsoAnimEffect value, with no slide number involved. The inspection returns the current
' effect type or the exception message.
Namespace PowerPoint基準
	Public Class アニメーション_タイトルマスター : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "アニメーション_タイトルマスター"

			m_ArgmentsPattern判定 = "ByVal 効果 As MsoAnimEffect, ByVal シーケンス番号 As Integer"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				' Arr(1) indexes MainSequence and Arr(0) is the expected effect. If the access
				' throws, for example for an index past the end of the sequence, the result is
				' False.
				Return (App.ActivePresentation.TitleMaster.TimeLine.MainSequence(Arr(1)).EffectType = Arr(0))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Return Get判定検査(Argments, App.ActivePresentation.TitleMaster.TimeLine.MainSequence(Arr(1)).EffectType)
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
