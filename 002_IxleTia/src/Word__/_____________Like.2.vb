Imports System.IO.Compression
Imports Word = Microsoft.Office.Interop.Word
Namespace Word基準
    ''' <summary>
    ''' Overrides neither 判定 nor 判定検査, so the Office基準 versions apply. Setup and Remove take no
    ''' arguments here.
    ''' </summary>
    Public Class ハイパーリンク_リンク先_Like
        Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ハイパーリンク_リンク先_Like"
            m_ArgmentsPattern判定 = "ByVal ハイパーリンク番号 As Integer, ByVal 先アドレス As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Protected ReadOnly Property App() As Word.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
