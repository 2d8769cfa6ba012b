' Checks whether a table in the active Word document has an expected number of rows. 判定 parses the
' table number and the expected count, then compares them with Rows.Count; any exception, such as
' a table number that does not exist, yields False. 判定検査 passes the actual count, or the exception
' message, to the base class's Get判定検査.
Namespace Word基準
Public Class 表_行数
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "表_行数"
        m_ArgmentsPattern判定 = "ByVal 表番号 As Integer, ByVal 行数 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' Word's Tables collection is 1-based. For table number 2 and a count of 5, the check
            ' passes only when the second table has exactly 5 rows.
            Return (App.ActiveDocument.Tables(l.Item(0)).Rows.Count = l.Item(1))

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Return Get判定検査(Argments, App.ActiveDocument.Tables(l.Item(0)).Rows.Count)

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
