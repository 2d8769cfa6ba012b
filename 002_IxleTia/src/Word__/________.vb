' Checks whether the active document is marked as final by comparing Word's Document.Final flag
' with the Boolean 判定 argument. 判定 returns the match result and falls back to False on any
' exception. 判定検査 passes the live flag, or the error message, to Get判定検査 for reporting.
Namespace Word基準
Public Class 最終版として保存
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "最終版として保存"

        Me.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Passing False checks that the document is not marked as final.
            Return Me.App.ActiveDocument.Final = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Final)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

#End Region


#Region "便利ツール"
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return Me.m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
