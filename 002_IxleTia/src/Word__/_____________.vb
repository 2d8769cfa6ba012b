' Checks the fill colour of the active document's page background against an expected RGB integer.
' 判定 compares ForeColor.RGB with 色, and 判定検査 reports the current value, or the exception message,
' through Get判定検査.
Namespace Word基準
Public Class ページの色_塗りつぶしの色
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "ページの色_塗りつぶしの色"
        Me.m_ArgmentsPattern判定 = "ByVal 色 As Integer"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' Word packs RGB as red + green*256 + blue*65536, so pure red is 255 and pure blue is
            ' 16711680.
            Return Me.App.ActiveDocument.Background.Fill.ForeColor.RGB = ArgmentArray(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, Me.App.ActiveDocument.Background.Fill.ForeColor.RGB)
        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

#End Region


#Region "便利ツール"
    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            ' Returns the Word application held by the Office構造 that was passed to the
            ' constructor.
            Return m_Office構造.App
        End Get
    End Property

#End Region

End Class
End Namespace
