' Checks how many fields the active document contains and reports the count found. 判定 compares the
' count with one expected number. 判定検査 passes the actual count, or an exception message, to
' Get判定検査 together with the raw argument string.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class フィールド_数
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フィールド_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The count must match exactly, so an expected 3 passes only when Fields.Count is
                ' 3.
                Return (App.ActiveDocument.Fields.Count = ArraysArgments.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                ' The arguments are parsed even though the result is unused here; if parsing
                ' throws, the catch reports that message instead of a count.
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Fields.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Word.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
