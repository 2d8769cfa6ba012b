' Checks whether one border of a table cell on a slide of the active PowerPoint presentation has
' an expected line weight. The arguments follow the pattern set in the constructor: weight, border
' type, row, column, shape and slide, in that order. 判定 returns pass or fail, and 判定検査 reports the
' actual weight or the error message through Get判定検査.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
''' <summary>
''' Officeの機能を使った判定をおこなう基準クラス
''' </summary>
Public Class 表_セルの罫線の太さ
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)

        m_Office基準ID = "表_セルの罫線の太さ"
        m_ArgmentsPattern判定 = "ByVal 太さ As Single, ByVal 罫線種別 As PpBorderType, ByVal 行 As Integer, ByVal 列 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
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

            ' Args(1) is the PpBorderType value, passed to Borders as an integer. The weight is
            ' compared for exact equality, so an expected 1.5 passes only when the border's Weight
            ' is exactly 1.5 points.
            Return App.ActivePresentation.Slides(Integer.Parse(Args(5))).Shapes(Integer.Parse(Args(4))).Table.Cell(CInt(Args(2)), CInt(Args(3))).Borders(CInt(Args(1))).Weight = Args(0)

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

            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(Args(5))).Shapes(Integer.Parse(Args(4))).Table.Cell(CInt(Args(2)), CInt(Args(3))).Borders(CInt(Args(1))).Weight)

        Catch ex As Exception
            ' The exception text takes the place of the weight, so the inspection output still
            ' shows why the lookup failed.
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
