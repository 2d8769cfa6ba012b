' Checks the characters-per-line value in the active Word document's page setup against an
' expected number; 判定 returns the comparison, and 判定検査 reports the value Word holds.
Namespace Word基準
    Public Class 印刷設定_1ページ文字数
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "印刷設定_1ページ文字数"
            m_ArgmentsPattern判定 = "ByVal 文字数 As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' CharsLine is a Single compared for exact equality, so an expected 40 matches
                ' only when Word reports exactly 40, not 40.5.
                Return If(App.ActiveDocument.PageSetup.CharsLine = Parts(0), True, False)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.PageSetup.CharsLine)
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
