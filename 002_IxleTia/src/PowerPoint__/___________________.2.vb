' Checks whether one title master shape has its fill visible. 判定 compares the fill's Visible state
' with the expected Boolean. 判定検査 reports the state as a number, or the exception message when the
' shape number fails. App supplies the PowerPoint application from the shared PowerPoint構造.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace PowerPoint基準
Public Class タイトルマスタ_図形_塗りつぶし_あり
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "タイトルマスタ_図形_塗りつぶし_あり"
        m_ArgmentsPattern判定 = "ByVal あり As Boolean,ByVal 図形番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Visible is an MsoTriState where msoTrue is -1 and msoFalse is 0. VB converts True to
            ' -1 and False to 0, so an expected True matches a visible fill.
            Return App.ActivePresentation.TitleMaster.Shapes(Integer.Parse(CStr(arrArgments(1)))).Fill.Visible = arrArgments(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim arrArgments As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
            ' CInt turns the tri-state into its number, so the report shows -1 for a visible fill
            ' and 0 for a hidden one.
            Return Get判定検査(Argments, CStr(CInt(App.ActivePresentation.TitleMaster.Shapes(Integer.Parse(CStr(arrArgments(1)))).Fill.Visible)))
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
