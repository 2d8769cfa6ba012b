Namespace Word基準
''' <summary>
''' Numbering is found by style name and list level; 番号書式 is the expected number format as a String.
''' </summary>
Public Class スタイル_段落番号_番号スタイル
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "スタイル_段落番号_番号スタイル"

        Me.m_ArgmentsPattern判定 = "ByVal スタイル名 As String, ByVal リストレベル As Integer, ByVal 番号書式 As String"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "便利ツール"
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
