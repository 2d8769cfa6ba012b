' Stand-in for Office (no Office on these machines): what choosing a sheet's current cell calls in Excel (the start
' menu's Excelカレントセルの配置): Worksheet.Activate makes the sheet (and its workbook) the active one, Range.Select makes
' the range the selection of its workbook's window, and the window keeps its first visible row and column.
Namespace Microsoft.Office.Interop.Excel
    Partial Public Class Application
        ''' <summary>The Excel last started: a sheet or a range finds its workbook among its workbooks.</summary>
        Friend Shared 最後に起動 As Application
        Public Sub New()
            最後に起動 = Me
        End Sub
        Friend Shared Function BookOf(sheet As Worksheet) As Workbook
            Return 最後に起動?.Workbooks.List.FirstOrDefault(Function(b) b.Worksheets.List.Contains(sheet))
        End Function
    End Class

    Partial Public Class Worksheet
        Public Sub Activate()
            Dim b = Application.BookOf(Me)
            If b Is Nothing Then Exit Sub
            b.m_ActiveSheet = Me
            Application.最後に起動.m_Active = b
        End Sub
    End Class

    Partial Public Class Range
        Public Function [Select]() As Object
            Dim b = Application.BookOf(Sheet)
            If b IsNot Nothing Then b.Window.RangeSelection = Me
            Return True
        End Function
    End Class

    Partial Public Class Window
        Public Property ScrollRow As Integer = 1
        Public Property ScrollColumn As Integer = 1
    End Class
End Namespace
