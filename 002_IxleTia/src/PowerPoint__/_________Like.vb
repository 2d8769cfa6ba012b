' Checks whether the text of one table cell on a slide of the active PowerPoint presentation
' matches a Like pattern. The arguments follow the pattern set in the constructor: Args(0) is the
' pattern, Args(1) and Args(2) are the row and column, Args(3) is the shape and Args(4) is the
' slide. 判定 returns pass or fail, and 判定検査 reports the cell's actual text or the error message
' through Get判定検査.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
''' <summary>
''' Officeの機能を使った判定をおこなう基準クラス
''' </summary>
Public Class 表_セルの文字列_Like
    Inherits Office基準
    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)

        m_Office基準ID = "表_セルの文字列_Like"
        m_ArgmentsPattern判定 = "ByVal 文字列 As String, ByVal 行 As Integer, ByVal 列 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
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

            ' Like treats Args(0) as a wildcard pattern, so for example "Total*" passes for the
            ' cell text "Total 120". Rows and columns are counted from 1 in a PowerPoint table.
            Return App.ActivePresentation.Slides(Integer.Parse(Args(4))).Shapes(Integer.Parse(Args(3))).Table.Cell(CInt(Args(1)), CInt(Args(2))).Shape.TextFrame.TextRange.Text Like Args(0)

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

            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(Args(4))).Shapes(Integer.Parse(Args(3))).Table.Cell(CInt(Args(1)), CInt(Args(2))).Shape.TextFrame.TextRange.Text)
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
