' Checks the animation effect set on the font over a character span of the active document and
' reports the effect found. The arguments are the start position, end position and an expected
' WdAnimation. Both methods build the same Range, with 判定 comparing and 判定検査 reporting.
Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    Public Class フォントアニメーション
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォントアニメーション"
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal アニメーション As Word.WdAnimation"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim Rng As Word.Range = App.ActiveDocument.Range(ArraysArgments.Item(0), ArraysArgments.Item(1))
                ' The comparison is against the single value Word returns for the whole span. A
                ' span mixing effects yields wdUndefined and fails.
                Return (Rng.Font.Animation = ArraysArgments.Item(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArraysArgments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim Rng As Word.Range = App.ActiveDocument.Range(ArraysArgments.Item(0), ArraysArgments.Item(1))
                ' Any exception along the way, whether from parsing or from building the Range,
                ' ends in the catch, which reports its message instead.
                Return Get判定検査(Argments, Rng.Font.Animation)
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
