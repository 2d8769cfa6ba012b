' Checks the font point size over a character span of the active document and reports the size
' found. 判定 compares, and 判定検査 passes the observed Single to Get判定検査. Any failure yields False or
' the exception message respectively.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class フォントサイズ
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォントサイズ"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal サイズ As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Items are read by position in the order the pattern declares them: item 0 is the
                ' start, item 1 the end, item 2 the expected size.
                Dim Rng As Word.Range = App.ActiveDocument.Range(ArraysArgments.Item(0), ArraysArgments.Item(1))
                ' Equality is exact, so an expected 10.5 matches only if Word reports 10.5. A span
                ' with mixed sizes reports wdUndefined (9999999) and fails.
                Return (Rng.Font.Size = ArraysArgments.Item(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim Rng As Word.Range = App.ActiveDocument.Range(ArraysArgments.Item(0), ArraysArgments.Item(1))
                Return Get判定検査(Argments, Rng.Font.Size)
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
