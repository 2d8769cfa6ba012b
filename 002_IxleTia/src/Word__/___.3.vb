' Checks whether the Word selection starts in a given table column, as one named criterion derived
' from Office基準. The constructor sets the ID and argument pattern, 判定 answers true or false, and
' 判定検査 reports the actual column for comparison.
Imports Microsoft.Office.Interop

Namespace Word基準
    Public Class 選択範囲_列位置
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            Me.m_Office基準ID = "選択範囲_列位置"

            Me.m_ArgmentsPattern判定 = "ByVal 列位置 As Integer"
            Me.m_ArgmentsPatternSetup = ""
            Me.m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                'アーギュメント取得要
                Dim ArgmentsArr As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

                ' Compares the first parsed argument with the column number Word reports for the
                ' start of the selection; any exception, including one from a malformed argument
                ' string, yields False.
                Return (App.Selection.Information(Word.WdInformation.wdStartOfRangeColumnNumber) = ArgmentsArr(0))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                'アーギュメント取得要
                Dim ArgmentsArr As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

                ' Arguments are parsed first, so bad input lands in the Catch and is reported
                ' through the exception message instead of the column.
                Return Me.Get判定検査(Argments, App.Selection.Information(Word.WdInformation.wdStartOfRangeColumnNumber))

            Catch ex As Exception
                Return Me.Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
