' Checks that the current Word selection runs exactly from a given start position to a given end
' position. 判定 compares Selection.Start and Selection.End with the two parsed arguments and
' returns False on any exception. 判定検査 reports the actual positions as "start,end", or the
' exception message, through Get判定検査.
Namespace Word基準
Public Class 選択範囲
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "選択範囲"
        m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Both bounds must match. For example, a selection from 3 to 8 fails a check for 3 to
            ' 9.
            Return (App.Selection.Start = l.Item(0)) And (App.Selection.End = l.Item(1))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.Selection.Start & "," & App.Selection.End)

        Catch ex As Exception

            Return Get判定検査(Argments, ex.Message)

        End Try

    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
