' Checks whether the active Word document contains exactly the given number of tables; 判定 returns
' the comparison, and 判定検査 reports the actual count through Get判定検査.
Namespace Word基準
    Public Class 表_数
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "表_数"
            m_ArgmentsPattern判定 = "ByVal 表_数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Document.Tables counts only top-level tables, not tables nested inside cells, so
                ' an expected value of 2 fails for one table that holds another.
                Return If(App.ActiveDocument.Tables.Count = Parts.Item(0), True, False)
            Catch ex As Exception
                ' With no document open, ActiveDocument throws, so the check fails instead of
                ' raising.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Tables.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

End Namespace
