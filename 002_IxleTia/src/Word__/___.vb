' Checks the character code of one character at a given position in the active Word document. Both
' methods build a one-character range from the position argument. 判定 compares its UTF-16 code with
' the expected integer, and 判定検査 reports the code found.
Namespace Word基準

    Public Class 文字列_文字コード
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "文字列_文字コード"
            m_ArgmentsPattern判定 = "ByVal 文字位置 As Integer, ByVal 文字コード As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Range(n, n + 1) covers the character that starts at zero-based position n; for
                ' example, n = 0 selects the first character of the document.
                Dim fuga As Microsoft.Office.Interop.Word.Range = App.ActiveDocument.Range(Parts(0), Parts(0) + 1)
                ' AscW returns the UTF-16 code unit of the first character, so A gives 65; an
                ' empty range text makes AscW throw, and the check returns False.
                Return If(Microsoft.VisualBasic.AscW(fuga.Text) = Parts(1), True, False)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim syukami As Microsoft.Office.Interop.Word.Range = App.ActiveDocument.Range(Parts(0), Parts(0) + 1)
                Return Get判定検査(Argments, Microsoft.VisualBasic.AscW(syukami.Text))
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
