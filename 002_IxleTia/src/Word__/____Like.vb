' Tests the text of the Word selection against a pattern given as the single string argument. 判定
' returns whether it matches, and 判定検査 reports the selected text, or the error message, next to
' the arguments.
Namespace Word基準
    Public Class 選択範囲の文字列_Like
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            Me.m_Office基準ID = "選択範囲の文字列_Like"

            Me.m_ArgmentsPattern判定 = "ByVal 文字列 As String"
            Me.m_ArgmentsPatternSetup = ""
            Me.m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                'アーギュメント取得要
                Dim ArgmentsArr As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

                ' Uses the VB Like operator: * matches any run of characters, ? one character and
                ' # one digit, so "abc*" matches "abcdef". Any exception gives False.
                Return (App.Selection.Text Like ArgmentsArr(0))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                'アーギュメント取得要
                Dim ArgmentsArr As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

                ' Reports the raw selected text; a parsing or Word error is reported through the
                ' exception message instead.
                Return Me.Get判定検査(Argments, App.Selection.Text)

            Catch ex As Exception
                Return Me.Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
