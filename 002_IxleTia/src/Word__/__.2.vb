' Checks the folder of the active Word document against a Like pattern; 判定 returns the match, and
' 判定検査 reports the actual path.
Namespace Word基準
    Public Class 文書_保存場所_Like
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "文書_保存場所_Like"
            m_ArgmentsPattern判定 = "ByVal パス As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Document.Path holds only the folder, without the file name, and is empty for an
                ' unsaved document. So the pattern *\Documents matches C:\Work\Documents but never
                ' an unsaved document.
                Return App.ActiveDocument.Path Like Parts(0)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Path)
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
