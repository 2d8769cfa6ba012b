' Checks the effect type of one entry in a slide's main animation sequence against an expected
' MsoAnimEffect value. The inspection reports the current effect type or the exception message.
Namespace PowerPoint基準
	Public Class アニメーション_効果タイプ : Inherits Office基準

		Public Sub New(ByVal Office構造 As PowerPoint構造)
			MyBase.New(Office構造)
			m_Office基準ID = "アニメーション_効果タイプ"

			m_ArgmentsPattern判定 = "ByVal 効果タイプ As MsoAnimEffect, ByVal シーケンス番号 As Integer, ByVal スライド番号 As Integer"
			m_ArgmentsPatternSetup = ""
			m_ArgmentsPatternRemove = ""
			m_備考 = ""
		End Sub

		Public Overrides Function 判定(ByVal Argments As String) As Boolean
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				' The slide number goes through Integer.Parse, while the sequence number Arr(1) is
				' passed to MainSequence unconverted. An index outside the sequence throws, which
				' gives False.
				Return (App.ActivePresentation.Slides(Integer.Parse(Arr(2))).TimeLine.MainSequence(Arr(1)).EffectType = Arr(0))
			Catch ex As Exception
				Return False
			End Try
		End Function

		Public Overrides Function 判定検査(ByVal Argments As String) As String
			Try
				Dim Arr As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
				Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(Arr(2))).TimeLine.MainSequence(Arr(1)).EffectType)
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
