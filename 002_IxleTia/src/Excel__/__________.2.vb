' Checks the row at which the active Excel window is split, as one Office基準 criterion. 判定 compares
' ActiveWindow.SplitRow with the 位置 argument. 判定検査 reports the current SplitRow, or the error
' message, through Get判定検査. Excel is reached through App, taken from the Office構造 held by the base
' class.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Tools.Excel
Namespace Excel基準
    Public Class ウィンドウの分割_行
        Inherits Office基準

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "ウィンドウの分割_行"
            ' The single argument is an integer row position, and no setup or removal arguments
            ' are defined.
            m_ArgmentsPattern判定 = "ByVal 位置 As Integer"

            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim Arg = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' This needs an exact match, as the column check does, so 位置 3 fails for SplitRow
                ' 5. SplitRow is 0 when there is no row split. Any failure returns False.
                Return (App.ActiveWindow.SplitRow = Integer.Parse(Arg(0)))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim Arg = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the live SplitRow rather than a pass or fail result, so a mismatch shows
                ' the row actually in use.
                Return Get判定検査(Argments, App.ActiveWindow.SplitRow)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Excel.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

    End Class

End Namespace
