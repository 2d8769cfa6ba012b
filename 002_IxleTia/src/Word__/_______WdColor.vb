' Checks the font color of a character span as a WdColor value, distinct from a palette index, and
' reports the color found. The arguments are the start position, end position and expected color.
' Both methods build the same Range, with 判定 comparing and 判定検査 reporting.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class フォントの色_WdColor
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォントの色_WdColor"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal 色 As Word.WdColorInde"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim Rng As Word.Range = App.ActiveDocument.Range(ArraysArgments.Item(0), ArraysArgments.Item(1))
                ' Font.Color returns an RGB-based WdColor number, so the expected value is
                ' compared against that number. A span with mixed colors reports wdUndefined and
                ' fails.
                Return (Rng.Font.Color = ArraysArgments.Item(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim Rng As Word.Range = App.ActiveDocument.Range(ArraysArgments.Item(0), ArraysArgments.Item(1))
                ' CInt turns the WdColor value into a plain number for the report.
                Return Get判定検査(Argments, CInt(Rng.Font.Color))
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
