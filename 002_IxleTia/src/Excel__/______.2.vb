' Checks whether a worksheet in the active Excel workbook has the expected protection state. The
' constructor registers the criterion ID and argument pattern. 判定 and 判定検査 both parse the argument
' string with that pattern, pick the sheet by the index in the second argument, and compare the
' expected flag with the sheet's contents, drawing-object and scenario protection. 判定 returns only
' the Boolean, while 判定検査 passes the outcome or the error message to Get判定検査.
Namespace Excel基準
Public Class シートの保護
    Inherits Office基準
    Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "シートの保護"
        ' The order of this pattern fixes the Args indexes: Args(0) is the expected protection
        ' state and Args(1) is the sheet number, declared with a default of 1.
        m_ArgmentsPattern判定 = "ByVal 判定 As Boolean, Optional ByVal シート番号 As Integer = 1"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    Public Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim Args As ArrayList
            Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Dim Worksheet As Microsoft.Office.Interop.Excel.Worksheet
            Worksheet = App.ActiveWorkbook.Worksheets(Integer.Parse(Args(1)))

            ' All three flags must equal the expected value. For example, expecting True when
            ' contents are protected but scenarios are not yields False.
            If Worksheet.ProtectContents = Args(0) AndAlso Worksheet.ProtectDrawingObjects = Args(0) AndAlso Worksheet.ProtectScenarios = Args(0) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any failure is reported as a failed check instead of being thrown, such as an
            ' unparsable or out-of-range sheet number or no active workbook.
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim Args As ArrayList
            Args = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Dim Worksheet As Microsoft.Office.Interop.Excel.Worksheet
            Worksheet = App.ActiveWorkbook.Worksheets(Integer.Parse(Args(1)))

            If Worksheet.ProtectContents = Args(0) AndAlso Worksheet.ProtectDrawingObjects = Args(0) AndAlso Worksheet.ProtectScenarios = Args(0) Then
                Return Get判定検査(Argments, True.ToString)
            Else
                Return Get判定検査(Argments, False.ToString)
            End If
        Catch ex As Exception
            ' The error text takes the place of the True/False result, so the caller can see why
            ' the check could not run.
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.Excel.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
