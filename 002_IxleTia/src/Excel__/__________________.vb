' Checks the selected cell address on a worksheet chosen by index, which need not be the active
' one. The window's selection belongs to the active sheet, so both methods activate the target
' sheet, read RangeSelection.Address, then reactivate the sheet that was active before. 判定 matches
' the address against a Like pattern, and 判定検査 reports the address, or the exception message.
Namespace Excel基準
    Public Class 選択範囲_アドレス_連続_シート指定
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "選択範囲_アドレス_連続_シート指定"
            m_ArgmentsPattern判定 = "ByVal アドレス As String,ByVal シート番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

#Region "判定"

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' The current sheet's index is saved so it can be restored after the temporary
                ' activation.
                Dim abc As Integer = App.ActiveWorkbook.ActiveSheet.Index

                App.ActiveWorkbook.Sheets(Integer.Parse(Arrayparams(1))).Activate()

                ' RangeSelection returns the selected cells even when a drawing object is
                ' selected, so the address is always a cell range.
                Dim selectrange = App.ActiveWindow.RangeSelection.Address

                ' The original sheet is reactivated by index, so the user's view ends where it
                ' started.
                App.ActiveWorkbook.Sheets(abc).Activate()

                ' Like allows wildcards. For example, "$A$1:$B$#" matches "$A$1:$B$5", and "$A$1*"
                ' matches any selection starting at A1.
                Return selectrange Like Arrayparams(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "判定検査"

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Arrayparams = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                Dim abc As Integer = App.ActiveWorkbook.ActiveSheet.Index

                ' The sheet number is parsed here just as in 判定, so both methods read the same
                ' sheet.
                App.ActiveWorkbook.Sheets(Integer.Parse(Arrayparams(1))).Activate()

                Dim selectrange = App.ActiveWindow.RangeSelection.Address

                App.ActiveWorkbook.Sheets(abc).Activate()

                Return Get判定検査(Argments, selectrange)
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
