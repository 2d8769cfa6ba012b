' Checks whether the active Word document is saved in a folder with a given name, and reports the
' folder name it actually found. 判定 returns a yes/no answer, while 判定検査 passes the observed name,
' or an exception message, to Get判定検査 with the raw argument string.
Imports System.IO
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class フォルダ名
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォルダ名"
            m_ArgmentsPattern判定 = "ByVal vフォルダ名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Dir with FileAttribute.Directory on a folder path returns that folder's own last
                ' segment, so a document saved in C:\a\b compares "b" with the argument.
                Return (Dir(App.ActiveDocument.Path, FileAttribute.Directory) = ArraysArgments.Item(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, Dir(App.ActiveDocument.Path, FileAttribute.Directory))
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
