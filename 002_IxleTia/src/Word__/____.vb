' Checks whether a character range of the active Word document is formatted as superscript; 判定
' compares Font.Superscript with the expected Boolean, and 判定検査 reports the value Word returns.
Namespace Word基準
    Public Class フォント上付き文字
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォント上付き文字"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal 上付き文字 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Range(start, end) uses zero-based character positions with an exclusive end, so
                ' 3 and 5 cover the fourth and fifth characters.
                Dim fuga As Microsoft.Office.Interop.Word.Range = App.ActiveDocument.Range(Parts(0), Parts(1))
                ' Font.Superscript is True only when the whole range is superscript. A mixed range
                ' returns wdUndefined, which equals neither True nor False, so both expectations
                ' fail.
                Return If(fuga.Font.Superscript = Parts(2), True, False)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Range(Parts(0), Parts(1)).Font.Superscript)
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
