' Compares the left edge of the text in one title master shape with an expected number. The value
' read is the text range's BoundLeft, not any paragraph indent setting. 判定 parses both values and
' tests them for exact equality. 判定検査 reports the actual BoundLeft, or the exception message.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class タイトルマスタ_テキスト_インデント
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        ' The ID is taken from the runtime type name, so it always equals this class's name, or
        ' the name of a class derived from it.
        m_Office基準ID = Me.GetType().Name
        m_ArgmentsPattern判定 = "ByVal インデント As Single,ByVal 図形番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Dim inValue As Single = Single.Parse(CStr(arrArgments(0)))
            ' Element 1 is the shape number within the title master Shapes collection. An
            ' out-of-range number throws and makes the method return False.
            Dim ActualValue As Single = App.ActivePresentation.TitleMaster.Shapes(Integer.Parse(CStr(arrArgments(1)))).TextFrame.TextRange.BoundLeft
            ' Single equality is exact, so an expected 36 does not match a BoundLeft of 36.01. The
            ' tolerant comparison lives in the 誤差 variant.
            Return (inValue = ActualValue)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, CStr(App.ActivePresentation.TitleMaster.Shapes(Integer.Parse(CStr(arrArgments(1)))).TextFrame.TextRange.BoundLeft))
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
