Option Explicit On
Imports Microsoft.Office.Interop

Namespace Word基準
''' <summary>
''' Rule for the height of a numbered shape.
''' </summary>
Public Class オートシェイプ_高さ
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)
        MyBase.New(Office構造)
        m_Office基準ID = "オートシェイプ_高さ"
        ' Arguments come in this order: shape number first, then the expected height as an
        ' Integer.
        m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 高さ As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Protected ReadOnly Property App() As Word.Application
        Get
            Return CType(m_Office構造.App, Word.Application)
        End Get
    End Property
End Class
End Namespace
