' Checks the type of one field, chosen by its position in the active document's Fields collection,
' and reports the type found. 判定 compares against an expected WdFieldType. 判定検査 passes the type as
' a number, or the exception message, to Get判定検査.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class フィールド_種類
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フィールド_種類"
            m_ArgmentsPattern判定 = "ByVal フィールド番号 As Integer, ByVal 種類 As Word.WdFieldType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Fields is indexed from 1, so field number 1 is the first field. An index of 0 or
                ' past Count throws, and the catch returns False.
                Return (App.ActiveDocument.Fields(ArraysArgments.Item(0)).Type = ArraysArgments.Item(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' CInt turns the WdFieldType enum into its number, so the report holds a plain
                ' integer.
                Return Get判定検査(Argments, CInt(App.ActiveDocument.Fields(ArraysArgments.Item(0)).Type))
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
