' Checks whether any open Word document has exactly the given file name, testing each entry in the
' application's Documents collection.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class ファイル名
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ファイル名"
            m_ArgmentsPattern判定 = "ByVal vファイル名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim IsExists As Boolean = False
                ' Documents is indexed from 1, and with no documents open the loop never runs, so
                ' the result stays False. The loop does not stop at the first match, so a second
                ' match changes nothing.
                For cnt As Integer = 1 To App.Documents.Count
                    If App.Documents(cnt).Name = ArraysArgments.Item(0) Then
                        IsExists = True
                    End If
                Next

                Return IsExists
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace
