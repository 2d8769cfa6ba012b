' Checks the effect type of one entry in the slide master's main animation sequence against an
' expected MsoAnimEffect value. The inspection returns the current effect type or the exception
' message.
Namespace PowerPoint基準
	Public Class アニメーション_スライドマスター : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "アニメーション_スライドマスター"

			m_ArgmentsPattern判定 = "ByVal 効果 As MsoAnimEffect, ByVal シーケンス番号 As Integer"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				' Arr(1) picks the sequence entry and Arr(0) is the expected effect. Any
				' exception, such as one from an index beyond the sequence's entries, gives False
				' instead of propagating.
				Return (App.ActivePresentation.SlideMaster.TimeLine.MainSequence(Arr(1)).EffectType = Arr(0))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Return Get判定検査(Argments, App.ActivePresentation.SlideMaster.TimeLine.MainSequence(Arr(1)).EffectType)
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
