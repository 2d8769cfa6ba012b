Namespace Word基準
''' <summary>
''' Sets only the ID and the argument pattern; it declares no 判定 or 判定検査 of its own.
''' </summary>
Public Class 透かし
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "透かし"
        m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 図形番号 As Integer, ByVal 文字列 As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""

    End Sub

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
