' Checks which theme colour the active document's page background uses. 判定 compares the fill's
' ForeColor.ObjectThemeColor with the expected WdThemeColorIndex argument. 判定検査 reports the
' current value through Get判定検査, substituting the exception message when Word cannot be read.
Namespace Word基準
Public Class ページの色_テーマ色
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "ページの色_テーマ色"
        Me.m_ArgmentsPattern判定 = "ByVal テーマ色 As WdThemeColorIndex"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Any exception, including no document being open, is caught and returns False, so a
            ' failed read never counts as a match.
            Return Me.App.ActiveDocument.Background.Fill.ForeColor.ObjectThemeColor = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Background.Fill.ForeColor.ObjectThemeColor)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

#End Region


#Region "便利ツール"
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
