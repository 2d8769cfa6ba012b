' Checks the brightness adjustment of the active document's page background colour. 判定 compares
' the fill's ForeColor.TintAndShade with the Single 明るさ argument. 判定検査 reports the current value,
' or the exception message, through Get判定検査.
Namespace Word基準
Public Class ページの色_明るさ
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "ページの色_明るさ"
        Me.m_ArgmentsPattern判定 = "ByVal 明るさ As Single"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' TintAndShade runs from -1 (darkest) through 0 (unchanged) to 1 (lightest), so a
            ' colour lightened by 40 percent reads 0.4.
            Return Me.App.ActiveDocument.Background.Fill.ForeColor.TintAndShade = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Background.Fill.ForeColor.TintAndShade)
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
