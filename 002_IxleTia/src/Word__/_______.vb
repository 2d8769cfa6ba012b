' Checks the active document's saved file size against an expected byte count, with an optional
' tolerance. Both 判定 and 判定検査 save the document first, so running either check writes the document
' to disk as a side effect.
Namespace Word基準
Public Class 文書_ファイルサイズ
    Inherits Office基準

    Sub New(ByVal Office構造 As Office構造)
        MyBase.new(Office構造)

        Me.m_Office基準ID = "文書_ファイルサイズ"

        ' 誤差 defaults to 0, which turns the range test below into an exact match.
        Me.m_ArgmentsPattern判定 = "ByVal FileSize As Long, Optional ByVal 誤差 As Integer=0"
        Me.m_ArgmentsPatternSetup = ""
        Me.m_ArgmentsPatternRemove = ""
        Me.m_備考 = ""
    End Sub

#Region "実装"

    Public Overrides Function 判定(Argments As [String]) As [Boolean]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            ' The document is saved first so that the size read below comes from a save that
            ' includes the current edits.
            App.ActiveDocument.Save()

            '　文書のファイルサイズ
            Dim FileSize As Integer = App.ActiveDocument.BuiltInDocumentProperties(22).Value
            ' The range is inclusive: an expected FileSize of 20000 with 誤差 50 accepts any size
            ' from 19950 through 20050.
            If FileSize >= Long.Parse(ArgmentArray(0)) - Integer.Parse(ArgmentArray(1)) AndAlso FileSize <= Long.Parse(ArgmentArray(0)) + Integer.Parse(ArgmentArray(1)) Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As [String]) As [String]
        Try
            Dim ArgmentArray = GetArgments(Argments, m_ArgmentsPattern判定)
            App.ActiveDocument.Save()

            '　文書のファイルサイズ
            Dim FileSize As Integer = App.ActiveDocument.BuiltInDocumentProperties(22).Value
            Return Get判定検査(Argments, CStr(FileSize))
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
