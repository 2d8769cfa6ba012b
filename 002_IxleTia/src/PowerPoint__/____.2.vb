' Checks whether a table shape on a slide of the active PowerPoint presentation has an expected
' row count. Both 判定 and 判定検査 split the argument string by the pattern set in the constructor,
' with Args(2) picking the slide and Args(1) the shape. 判定 returns pass or fail, and 判定検査 reports
' the actual count or the error text through Get判定検査.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
''' <summary>
''' Officeの機能を使った判定をおこなう基準クラス
''' </summary>
Public Class 表_行数
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)

        m_Office基準ID = "表_行数"
        m_ArgmentsPattern判定 = "ByVal 数 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
#Region "判定処理"
    ''' <summary>
    ''' 判定処理
    ''' </summary>
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' For example, arguments of 3, 2, 1 pass only when shape 2 on slide 1 is a table with
            ' exactly 3 rows.
            Return App.ActivePresentation.Slides(Integer.Parse(Args(2))).Shapes(Integer.Parse(Args(1))).Table.Rows.Count = Args(0)

        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region
#Region "判定検査処理"
    ''' <summary>
    ''' 判定検査処理
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(Args(2))).Shapes(Integer.Parse(Args(1))).Table.Rows.Count)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function
#End Region
    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property


End Class
End Namespace
