' Checks the line weight of one edge of a range on a worksheet chosen by index. 判定 and 判定検査
' resolve the same border object from the range address, an XlBordersIndex value and a sheet
' number that defaults to 1. 判定 compares the border's Weight with the expected XlBorderWeight.
' 判定検査 reports the actual Weight, or the exception message.
Namespace Excel基準
    Public Class 罫線_太さ
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "罫線_太さ"
            m_ArgmentsPattern判定 = "ByVal 範囲 As String, ByVal 罫線 As Excel.XlBordersIndex, ByVal 太さ As Excel.XlBorderWeight, Optional ByVal シート番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Only the sheet number is converted with Integer.Parse. The range address and
                ' border index are passed on as parsed.
                Dim abc = App.Worksheets(Integer.Parse(Arrayparams(3))).Range(Arrayparams(0)).Borders(Arrayparams(1))
                ' A bad sheet number, address or border index raises an exception, and the Catch
                ' turns it into False.
                Return (abc.Weight = Arrayparams(2))
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim abc = App.Worksheets(Integer.Parse(Arrayparams(3))).Range(Arrayparams(0)).Borders(Arrayparams(1))
                Return Get判定検査(Argments, abc.Weight)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

#End Region

#Region " プロパティ "

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

#End Region

    End Class
End Namespace
