' Checks the left edge of the text in one slide master shape, within a given design, against an
' expected value with an allowed tolerance. The value read is BoundLeft of the shape's text range.
' 判定 accepts any expected value within ±誤差 of the actual one. 判定検査 reports the actual BoundLeft,
' or the exception message.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class スライドマスタ_テキスト_インデント_誤差
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライドマスタ_テキスト_インデント_誤差"
        ' The list order follows this pattern: element 0 is the expected value, 1 the tolerance, 2
        ' the shape number, and 3 the design number in the Designs collection.
        m_ArgmentsPattern判定 = "ByVal インデント As Single,ByVal 誤差 As Integer,ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Dim inValue As Single = Single.Parse(CStr(arrArgments(0)))
            ' Math.Abs makes a negative tolerance act like a positive one, so -2 and 2 give the
            ' same window.
            Dim MisJudgment As Integer = System.Math.Abs(Integer.Parse(CStr(arrArgments(1))))
            Dim ActualValue As Single = App.ActivePresentation.Designs(Integer.Parse(CStr(arrArgments(3)))).SlideMaster.Shapes(Integer.Parse(CStr(arrArgments(2)))).TextFrame.TextRange.BoundLeft
            ' The window is inclusive at both ends. For example, with expected 36, tolerance 2 and
            ' actual 37.5, the window runs from 35.5 to 39.5, so the result is True. With
            ' tolerance 1 the window becomes 36.5 to 38.5 and the result is False.
            Return ((inValue >= ActualValue - MisJudgment) AndAlso (inValue <= ActualValue + MisJudgment))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.Designs(Integer.Parse(CStr(arrArgments(3)))).SlideMaster.Shapes(Integer.Parse(CStr(arrArgments(2)))).TextFrame.TextRange.BoundLeft))
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property
End Class
End Namespace
